' Wraps a SOAP web service in a client proxy class with six remote operations: StartSession,
' GetSessionStatus, GetSessionDataAudit, GetSessionData, GetVersion and CancelSession. Each
' operation has a blocking call, a Begin/End pair and an event-based Async form, and all of them
' pass the operation name to the base protocol's Invoke, BeginInvoke/EndInvoke or InvokeAsync. The
' blocking and End methods unpack the returned object array into the caller's ByRef arguments in a
' fixed order. Async completions go through one cached callback field per operation and are raised
' again as typed events. The Url and UseDefaultCredentials overrides share a flag that decides
' whether credentials change when the endpoint moves away from localhost.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MBIntegration
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding whose operations this class calls. XmlInclude
    ''' lets the serializer handle mbDataEntity where a base type is declared in a message.
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IMBIntegration", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbDataEntity))>  _
    Public Class MBIntegration
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these six fields caches the completion delegate for one operation. The delegate
        ''' is created on the first Async call and reused on every later call.
        ''' </summary>
        Private StartSessionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSessionStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSessionDataAuditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSessionDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelSessionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has chosen credentials, or when the configured endpoint is not a
        ''' localhost one. While it stays False, the Url setter may turn off default credentials
        ''' that were switched on automatically.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the shadowed Url setter below sees an
            ' initialized base object and a flag that is still False.
            MyBase.New
            ' This assignment goes through the shadowed Url setter. The base URL has not been set
            ' yet, so the localhost check on the old value cannot switch credentials here.
            Me.Url = Global.crmLinks.My.MySettings.Default.crmLinks_WebReference3_MBIntegration
            ' For a localhost endpoint on a port of 1024 or higher, the constructor turns default
            ' credentials on. The two statements must stay in this order: the shadowed
            ' UseDefaultCredentials setter sets the flag to True, and the next line resets it to
            ' False so the choice still counts as automatic.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the credential choice is treated as settled, so later Url
                ' changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving off a localhost endpoint can undo the automatic
        ''' credential choice made in the constructor.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials change only when all three conditions hold: the current URL is
                ' localhost, the credentials were defaulted automatically, and the new URL is not
                ' localhost. For example, a move from localhost:8080 to a remote host turns
                ' credentials off, while a move between two localhost ports changes nothing. The
                ' check reads MyBase.Url, so it must run before the assignment below replaces it.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, so the explicit flag stays False and
                    ' is not set as a side effect.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any caller assignment is recorded as an explicit
        ''' choice, which the Url setter then leaves alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this flag is True, no later Url change alters credentials, whatever value
                ' was assigned here.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event StartSessionCompleted As StartSessionCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSessionStatusCompleted As GetSessionStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSessionDataAuditCompleted As GetSessionDataAuditCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSessionDataCompleted As GetSessionDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetVersionCompleted As GetVersionCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelSessionCompleted As CancelSessionCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IMBIntegration/StartSession", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub StartSession(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Username As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef Session As mbPublicSession, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef Client As mbClientObject, ByRef StartSessionResult As mbPublicStatus, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef StartSessionResultSpecified As Boolean)
            ' Username and Password are only sent. The other two inputs are sent and also come
            ' back in the results array. The array holds the ByRef values in declaration order, so
            ' index 0 is Session, 1 is Client, 2 is the status and 3 its Specified flag.
            Dim results() As Object = Me.Invoke("StartSession", New Object() {Username, Password, Session, Client})
            Session = CType(results(0),mbPublicSession)
            Client = CType(results(1),mbClientObject)
            StartSessionResult = CType(results(2),mbPublicStatus)
            ' The serializer sets this companion flag to show whether the response actually
            ' carried the status element. Read StartSessionResult only when it is True.
            StartSessionResultSpecified = CType(results(3),Boolean)
        End Sub
        
        '''<remarks/>
        Public Function BeginStartSession(ByVal Username As String, ByVal Password As String, ByVal Session As mbPublicSession, ByVal Client As mbClientObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The IAsyncResult returned here must be
            ' passed to EndStartSession to get the outputs.
            Return Me.BeginInvoke("StartSession", New Object() {Username, Password, Session, Client}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndStartSession(ByVal asyncResult As System.IAsyncResult, ByRef Session As mbPublicSession, ByRef Client As mbClientObject, ByRef StartSessionResult As mbPublicStatus, ByRef StartSessionResultSpecified As Boolean)
            ' EndInvoke waits for completion if needed and rethrows any failure from the call. The
            ' unpacking below uses the same index order as the blocking StartSession.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Session = CType(results(0),mbPublicSession)
            Client = CType(results(1),mbClientObject)
            StartSessionResult = CType(results(2),mbPublicStatus)
            StartSessionResultSpecified = CType(results(3),Boolean)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StartSessionAsync(ByVal Username As String, ByVal Password As String, ByVal Session As mbPublicSession, ByVal Client As mbClientObject)
            ' Passes Nothing as the user state, so a call started this way cannot be told apart
            ' from other pending calls that also carry no state, for example in CancelAsync.
            Me.StartSessionAsync(Username, Password, Session, Client, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StartSessionAsync(ByVal Username As String, ByVal Password As String, ByVal Session As mbPublicSession, ByVal Client As mbClientObject, ByVal userState As Object)
            ' The delegate is created lazily and only once, so repeated calls share one callback
            ' instance.
            If (Me.StartSessionOperationCompleted Is Nothing) Then
                Me.StartSessionOperationCompleted = AddressOf Me.OnStartSessionOperationCompleted
            End If
            ' The request goes out on a background path. When it completes, the cached callback is
            ' invoked with an InvokeCompletedEventArgs that carries the results, the error, the
            ' cancellation state and userState.
            Me.InvokeAsync("StartSession", New Object() {Username, Password, Session, Client}, Me.StartSessionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base protocol's untyped completion into the typed StartSessionCompleted event.
        ''' Results stay in an object array in the same order the blocking method uses.
        ''' </summary>
        Private Sub OnStartSessionOperationCompleted(ByVal arg As Object)
            ' StartSessionCompletedEvent is the backing field Visual Basic creates for the event.
            ' When no handler is attached the completion is dropped, including any error it
            ' carries.
            If (Not (Me.StartSessionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartSessionCompleted(Me, New StartSessionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IMBIntegration/GetSessionStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetSessionStatus(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef Session As mbPublicSession, ByRef GetSessionStatusResult As mbPublicStatus, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef GetSessionStatusResultSpecified As Boolean)
            ' Session is both sent and returned, so results(0) is the refreshed session and
            ' results(1) and results(2) are the status and its Specified flag.
            Dim results() As Object = Me.Invoke("GetSessionStatus", New Object() {Session})
            Session = CType(results(0),mbPublicSession)
            GetSessionStatusResult = CType(results(1),mbPublicStatus)
            GetSessionStatusResultSpecified = CType(results(2),Boolean)
        End Sub
        
        '''<remarks/>
        Public Function BeginGetSessionStatus(ByVal Session As mbPublicSession, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndGetSessionStatus, which needs this exact IAsyncResult.
            Return Me.BeginInvoke("GetSessionStatus", New Object() {Session}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndGetSessionStatus(ByVal asyncResult As System.IAsyncResult, ByRef Session As mbPublicSession, ByRef GetSessionStatusResult As mbPublicStatus, ByRef GetSessionStatusResultSpecified As Boolean)
            ' The unpacking order matches the blocking GetSessionStatus, and errors from the call
            ' surface here as exceptions.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Session = CType(results(0),mbPublicSession)
            GetSessionStatusResult = CType(results(1),mbPublicStatus)
            GetSessionStatusResultSpecified = CType(results(2),Boolean)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSessionStatusAsync(ByVal Session As mbPublicSession)
            Me.GetSessionStatusAsync(Session, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSessionStatusAsync(ByVal Session As mbPublicSession, ByVal userState As Object)
            ' The completion delegate is cached the same way as for StartSession.
            If (Me.GetSessionStatusOperationCompleted Is Nothing) Then
                Me.GetSessionStatusOperationCompleted = AddressOf Me.OnGetSessionStatusOperationCompleted
            End If
            Me.InvokeAsync("GetSessionStatus", New Object() {Session}, Me.GetSessionStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSessionStatusOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless a GetSessionStatusCompleted handler is attached.
            If (Not (Me.GetSessionStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSessionStatusCompleted(Me, New GetSessionStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IMBIntegration/GetSessionDataAudit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetSessionDataAudit(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef Session As mbPublicSession, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef Client As mbClientObject, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Document")> ByRef Documents() As mbDocumentContainer, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Audit")> ByRef AuditData() As mbAuditItem, ByRef GetSessionDataAuditResult As mbPublicStatus, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef GetSessionDataAuditResultSpecified As Boolean)
            ' Both arrays are sent as input and replaced by the arrays the service returns. Their
            ' items are serialized under the namespaces set on the parameter attributes. The six
            ' results map in order to Session, Client, Documents, AuditData, the status and its
            ' Specified flag.
            Dim results() As Object = Me.Invoke("GetSessionDataAudit", New Object() {Session, Client, Documents, AuditData})
            Session = CType(results(0),mbPublicSession)
            Client = CType(results(1),mbClientObject)
            ' The array casts need the service to return arrays of exactly these element types.
            ' Otherwise CType throws InvalidCastException.
            Documents = CType(results(2),mbDocumentContainer())
            AuditData = CType(results(3),mbAuditItem())
            GetSessionDataAuditResult = CType(results(4),mbPublicStatus)
            GetSessionDataAuditResultSpecified = CType(results(5),Boolean)
        End Sub
        
        '''<remarks/>
        Public Function BeginGetSessionDataAudit(ByVal Session As mbPublicSession, ByVal Client As mbClientObject, ByVal Documents() As mbDocumentContainer, ByVal AuditData() As mbAuditItem, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same four inputs as the blocking call. The arrays come back only through
            ' EndGetSessionDataAudit.
            Return Me.BeginInvoke("GetSessionDataAudit", New Object() {Session, Client, Documents, AuditData}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndGetSessionDataAudit(ByVal asyncResult As System.IAsyncResult, ByRef Session As mbPublicSession, ByRef Client As mbClientObject, ByRef Documents() As mbDocumentContainer, ByRef AuditData() As mbAuditItem, ByRef GetSessionDataAuditResult As mbPublicStatus, ByRef GetSessionDataAuditResultSpecified As Boolean)
            ' Uses the same six-slot order as the blocking GetSessionDataAudit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Session = CType(results(0),mbPublicSession)
            Client = CType(results(1),mbClientObject)
            Documents = CType(results(2),mbDocumentContainer())
            AuditData = CType(results(3),mbAuditItem())
            GetSessionDataAuditResult = CType(results(4),mbPublicStatus)
            GetSessionDataAuditResultSpecified = CType(results(5),Boolean)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSessionDataAuditAsync(ByVal Session As mbPublicSession, ByVal Client As mbClientObject, ByVal Documents() As mbDocumentContainer, ByVal AuditData() As mbAuditItem)
            Me.GetSessionDataAuditAsync(Session, Client, Documents, AuditData, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSessionDataAuditAsync(ByVal Session As mbPublicSession, ByVal Client As mbClientObject, ByVal Documents() As mbDocumentContainer, ByVal AuditData() As mbAuditItem, ByVal userState As Object)
            ' The completion delegate is cached so each Async call reuses one instance.
            If (Me.GetSessionDataAuditOperationCompleted Is Nothing) Then
                Me.GetSessionDataAuditOperationCompleted = AddressOf Me.OnGetSessionDataAuditOperationCompleted
            End If
            Me.InvokeAsync("GetSessionDataAudit", New Object() {Session, Client, Documents, AuditData}, Me.GetSessionDataAuditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSessionDataAuditOperationCompleted(ByVal arg As Object)
            ' The typed event receives the raw six-element results array. Without a handler the
            ' completion is ignored.
            If (Not (Me.GetSessionDataAuditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSessionDataAuditCompleted(Me, New GetSessionDataAuditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IMBIntegration/GetSessionData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetSessionData(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef Session As mbPublicSession, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef Client As mbClientObject, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Document")> ByRef Documents() As mbDocumentContainer, ByRef GetSessionDataResult As mbPublicStatus, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef GetSessionDataResultSpecified As Boolean)
            ' This is the same exchange as GetSessionDataAudit without the audit array, so the
            ' status moves to index 3 and its flag to index 4.
            Dim results() As Object = Me.Invoke("GetSessionData", New Object() {Session, Client, Documents})
            Session = CType(results(0),mbPublicSession)
            Client = CType(results(1),mbClientObject)
            Documents = CType(results(2),mbDocumentContainer())
            GetSessionDataResult = CType(results(3),mbPublicStatus)
            GetSessionDataResultSpecified = CType(results(4),Boolean)
        End Sub
        
        '''<remarks/>
        Public Function BeginGetSessionData(ByVal Session As mbPublicSession, ByVal Client As mbClientObject, ByVal Documents() As mbDocumentContainer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndGetSessionData, which must receive this IAsyncResult.
            Return Me.BeginInvoke("GetSessionData", New Object() {Session, Client, Documents}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndGetSessionData(ByVal asyncResult As System.IAsyncResult, ByRef Session As mbPublicSession, ByRef Client As mbClientObject, ByRef Documents() As mbDocumentContainer, ByRef GetSessionDataResult As mbPublicStatus, ByRef GetSessionDataResultSpecified As Boolean)
            ' The index order matches the blocking GetSessionData: 0 Session, 1 Client, 2
            ' Documents, 3 status, 4 flag.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Session = CType(results(0),mbPublicSession)
            Client = CType(results(1),mbClientObject)
            Documents = CType(results(2),mbDocumentContainer())
            GetSessionDataResult = CType(results(3),mbPublicStatus)
            GetSessionDataResultSpecified = CType(results(4),Boolean)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSessionDataAsync(ByVal Session As mbPublicSession, ByVal Client As mbClientObject, ByVal Documents() As mbDocumentContainer)
            Me.GetSessionDataAsync(Session, Client, Documents, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSessionDataAsync(ByVal Session As mbPublicSession, ByVal Client As mbClientObject, ByVal Documents() As mbDocumentContainer, ByVal userState As Object)
            ' The completion delegate is cached so each Async call reuses one instance.
            If (Me.GetSessionDataOperationCompleted Is Nothing) Then
                Me.GetSessionDataOperationCompleted = AddressOf Me.OnGetSessionDataOperationCompleted
            End If
            Me.InvokeAsync("GetSessionData", New Object() {Session, Client, Documents}, Me.GetSessionDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSessionDataOperationCompleted(ByVal arg As Object)
            ' Raises the typed event only when a handler is attached.
            If (Not (Me.GetSessionDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSessionDataCompleted(Me, New GetSessionDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IMBIntegration/GetVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetVersion(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef AssemblyName As String, ByRef Version As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef VersionSpecified As Boolean, ByRef BuildDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef BuildDateSpecified As Boolean, ByRef GetVersionResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef GetVersionResultSpecified As Boolean)
            ' All five ByRef inputs are sent. When VersionSpecified or BuildDateSpecified is
            ' False, the serializer leaves that element out of the request even though a value is
            ' passed.
            Dim results() As Object = Me.Invoke("GetVersion", New Object() {AssemblyName, Version, VersionSpecified, BuildDate, BuildDateSpecified})
            AssemblyName = CType(results(0),String)
            ' Version and BuildDate are value types, so check VersionSpecified and
            ' BuildDateSpecified to tell a missing element from a real zero or default date.
            Version = CType(results(1),Integer)
            VersionSpecified = CType(results(2),Boolean)
            BuildDate = CType(results(3),Date)
            BuildDateSpecified = CType(results(4),Boolean)
            ' The Boolean result comes last, at index 5, after the five echoed inputs, with its
            ' own Specified flag at index 6.
            GetVersionResult = CType(results(5),Boolean)
            GetVersionResultSpecified = CType(results(6),Boolean)
        End Sub
        
        '''<remarks/>
        Public Function BeginGetVersion(ByVal AssemblyName As String, ByVal Version As Integer, ByVal VersionSpecified As Boolean, ByVal BuildDate As Date, ByVal BuildDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The inputs are passed by value here, and the updated values come back only through
            ' EndGetVersion.
            Return Me.BeginInvoke("GetVersion", New Object() {AssemblyName, Version, VersionSpecified, BuildDate, BuildDateSpecified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndGetVersion(ByVal asyncResult As System.IAsyncResult, ByRef AssemblyName As String, ByRef Version As Integer, ByRef VersionSpecified As Boolean, ByRef BuildDate As Date, ByRef BuildDateSpecified As Boolean, ByRef GetVersionResult As Boolean, ByRef GetVersionResultSpecified As Boolean)
            ' Uses the same seven-slot order as the blocking GetVersion, so the indexes must
            ' change together if the message shape changes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            AssemblyName = CType(results(0),String)
            Version = CType(results(1),Integer)
            VersionSpecified = CType(results(2),Boolean)
            BuildDate = CType(results(3),Date)
            BuildDateSpecified = CType(results(4),Boolean)
            GetVersionResult = CType(results(5),Boolean)
            GetVersionResultSpecified = CType(results(6),Boolean)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVersionAsync(ByVal AssemblyName As String, ByVal Version As Integer, ByVal VersionSpecified As Boolean, ByVal BuildDate As Date, ByVal BuildDateSpecified As Boolean)
            Me.GetVersionAsync(AssemblyName, Version, VersionSpecified, BuildDate, BuildDateSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVersionAsync(ByVal AssemblyName As String, ByVal Version As Integer, ByVal VersionSpecified As Boolean, ByVal BuildDate As Date, ByVal BuildDateSpecified As Boolean, ByVal userState As Object)
            ' The completion delegate is cached so each Async call reuses one instance.
            If (Me.GetVersionOperationCompleted Is Nothing) Then
                Me.GetVersionOperationCompleted = AddressOf Me.OnGetVersionOperationCompleted
            End If
            Me.InvokeAsync("GetVersion", New Object() {AssemblyName, Version, VersionSpecified, BuildDate, BuildDateSpecified}, Me.GetVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionOperationCompleted(ByVal arg As Object)
            ' Raises the typed event only when a handler is attached.
            If (Not (Me.GetVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVersionCompleted(Me, New GetVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IMBIntegration/CancelSession", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CancelSession(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Session As mbPublicSession, ByRef CancelSessionResult As mbPublicStatus, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef CancelSessionResultSpecified As Boolean)
            ' Session is passed ByVal, so it is not returned. The results array has only the
            ' status and its Specified flag.
            Dim results() As Object = Me.Invoke("CancelSession", New Object() {Session})
            CancelSessionResult = CType(results(0),mbPublicStatus)
            CancelSessionResultSpecified = CType(results(1),Boolean)
        End Sub
        
        '''<remarks/>
        Public Function BeginCancelSession(ByVal Session As mbPublicSession, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndCancelSession, which must receive this IAsyncResult.
            Return Me.BeginInvoke("CancelSession", New Object() {Session}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndCancelSession(ByVal asyncResult As System.IAsyncResult, ByRef CancelSessionResult As mbPublicStatus, ByRef CancelSessionResultSpecified As Boolean)
            ' Only two slots come back, because no session is returned for this operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            CancelSessionResult = CType(results(0),mbPublicStatus)
            CancelSessionResultSpecified = CType(results(1),Boolean)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelSessionAsync(ByVal Session As mbPublicSession)
            Me.CancelSessionAsync(Session, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelSessionAsync(ByVal Session As mbPublicSession, ByVal userState As Object)
            ' The completion delegate is cached so each Async call reuses one instance.
            If (Me.CancelSessionOperationCompleted Is Nothing) Then
                Me.CancelSessionOperationCompleted = AddressOf Me.OnCancelSessionOperationCompleted
            End If
            Me.InvokeAsync("CancelSession", New Object() {Session}, Me.CancelSessionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelSessionOperationCompleted(ByVal arg As Object)
            ' Raises the typed event only when a handler is attached.
            If (Not (Me.CancelSessionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelSessionCompleted(Me, New CancelSessionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending Async call started with this userState. The calls started
            ' through the overloads without a user state all share Nothing as their state.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Despite its name, this method only checks for a localhost endpoint on a non-privileged
        ''' port, and both the constructor and the Url setter rely on it.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns False for Nothing or for the String.Empty instance before a Uri is built
            ' from the value.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                  Return false
            End If
            ' New Uri throws UriFormatException for relative or malformed text, so a bad URL fails
            ' here, during construction or in the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                  Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
