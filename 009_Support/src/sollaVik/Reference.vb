' Defines a SOAP client proxy for a web service with two operations, AddLog and Test, and neither
' returns a value. Each operation can be called synchronously, through a Begin/End pair, or
' through an Async method. The Async method's completion raises a matching Completed event on the
' caller's synchronization context. The Url and UseDefaultCredentials properties shadow the base
' ones to share a flag. Because of it, default Windows credentials turned on for a local endpoint
' are dropped when the URL moves to a remote host, unless the caller set them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sollaVik
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MISoap", [Namespace]:="http://tempuri.org/Central/MI")>  _
    Public Class MI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private AddLogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TestOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is True once a caller sets UseDefaultCredentials, or when the constructor's URL
        ''' isn't local; the Url setter may turn default credentials off only while it is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning here goes through the shadowing Url setter; the base URL is still empty,
            ' so that setter changes no credentials.
            Me.Url = "http://203.0.113.5/Central/Mi.asmx"
            ' A local endpoint gets default credentials automatically, but the flag stays False so
            ' that a later move to a remote URL turns them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only on a move from local to remote, such as from
                ' localhost on port 8080 to another host, and only if they were never set
                ' explicitly; the new URL is stored either way.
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
                ' Any explicit set, even to the current value, stops the Url setter from changing
                ' this setting later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event AddLogCompleted As AddLogCompletedEventHandler
        
        Public Event TestCompleted As TestCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddLog", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddLog(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            ' Values travel by position, so the array must keep AddLog's parameter order; the call
            ' blocks until the reply and throws on a SOAP fault.
            Me.Invoke("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes})
        End Sub
        
        Public Function BeginAddLog(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned handle must be given to EndAddLog, which finishes the call and rethrows
            ' any fault.
            Return Me.BeginInvoke("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes}, callback, asyncState)
        End Function
        
        Public Sub EndAddLog(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub AddLogAsync(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            Me.AddLogAsync(AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, Nothing)
        End Sub
        
        Public Overloads Sub AddLogAsync(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal userState As Object)
            ' The completion delegate is created on first use and reused for every later call.
            If (Me.AddLogOperationCompleted Is Nothing) Then
                Me.AddLogOperationCompleted = AddressOf Me.OnAddLogOperationCompleted
            End If
            Me.InvokeAsync("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes}, Me.AddLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddLogOperationCompleted(ByVal arg As Object)
            ' AddLogCompletedEvent is the event's backing field; it is Nothing when no handler is
            ' attached, and then the completion is dropped.
            If (Not (Me.AddLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only Error, Cancelled and UserState are forwarded, because AddLog has no result
                ' to carry.
                RaiseEvent AddLogCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/Test", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Test(ByVal AccessCode As String)
            ' Test sends only the access code and returns nothing, so success shows only as the
            ' absence of an exception.
            Me.Invoke("Test", New Object() {AccessCode})
        End Sub
        
        Public Function BeginTest(ByVal AccessCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Test", New Object() {AccessCode}, callback, asyncState)
        End Function
        
        Public Sub EndTest(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub TestAsync(ByVal AccessCode As String)
            Me.TestAsync(AccessCode, Nothing)
        End Sub
        
        Public Overloads Sub TestAsync(ByVal AccessCode As String, ByVal userState As Object)
            ' As with AddLog, one delegate is created on first use and shared by all later Test
            ' calls.
            If (Me.TestOperationCompleted Is Nothing) Then
                Me.TestOperationCompleted = AddressOf Me.OnTestOperationCompleted
            End If
            Me.InvokeAsync("Test", New Object() {AccessCode}, Me.TestOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestOperationCompleted(ByVal arg As Object)
            ' Handlers should check e.Error, because async failures arrive there instead of being
            ' thrown.
            If (Not (Me.TestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels a pending Async call that was started with this same userState object.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' A URL counts as local only when its host is localhost, in any letter case, and its port
        ''' is 1024 or higher. So a localhost URL on port 8080 is local, but one on default port 80
        ''' is not. Nothing or an empty string gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' This is the handler signature for AddLogCompleted; e.Error is Nothing when the call
    ''' succeeded.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub AddLogCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' This is the handler signature for TestCompleted, with the same arguments as AddLogCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub TestCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
End Namespace
