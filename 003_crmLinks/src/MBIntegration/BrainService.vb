' Five event-argument types carry the outcome of asynchronous calls (session status, session data
' with or without audit, version, session cancel) to completion handlers. Each one receives an
' object array of the call's out values followed by its return value, gives exception,
' cancellation and user state to the AsyncCompletedEventArgs base, and exposes typed read-only
' properties that cast fixed array slots. Every property first calls RaiseExceptionIfNecessary, so
' a handler that reads results after a failed or cancelled call gets an exception instead of a
' value. The slot order in each class must match the order in which the array is filled.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MBIntegration

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, so breakpoints inside the
    ''' property getters are not entered by stepping.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSessionStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Slot layout here: 0 session, 1 status, 2 whether the status was present in the response.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend limits construction to this assembly. The array reference is stored as given, so
        ''' later changes the caller makes to it show through these properties.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Session() As mbPublicSession
            Get
                ' The base method throws a TargetInvocationException wrapping Error when the call
                ' failed, or InvalidOperationException when it was cancelled, before any slot is
                ' touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),mbPublicSession)
            End Get
        End Property

        Public ReadOnly Property GetSessionStatusResult() As mbPublicStatus
            Get
                Me.RaiseExceptionIfNecessary
                ' The status sits after the single out value, so it is at index 1 rather than 0.
                Return CType(Me.results(1),mbPublicStatus)
            End Get
        End Property

        Public ReadOnly Property GetSessionStatusResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Follows the XmlSerializer Specified convention: False means the status element
                ' was absent and GetSessionStatusResult should not be trusted. Unboxing a Nothing
                ' slot through CType yields False.
                Return CType(Me.results(2),Boolean)
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSessionDataAuditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Slot layout: 0 session, 1 client, 2 documents, 3 audit items, 4 status, 5 status-present
        ''' flag.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Session() As mbPublicSession
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),mbPublicSession)
            End Get
        End Property

        Public ReadOnly Property Client() As mbClientObject
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),mbClientObject)
            End Get
        End Property

        Public ReadOnly Property Documents() As mbDocumentContainer()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when the slot is Nothing; callers iterating the documents should
                ' check for that first.
                Return CType(Me.results(2),mbDocumentContainer())
            End Get
        End Property

        Public ReadOnly Property AuditData() As mbAuditItem()
            Get
                Me.RaiseExceptionIfNecessary
                ' The audit items slot is the only one that GetSessionDataCompletedEventArgs
                ' lacks, which shifts the status from index 3 there to index 4 here.
                Return CType(Me.results(3),mbAuditItem())
            End Get
        End Property

        Public ReadOnly Property GetSessionDataAuditResult() As mbPublicStatus
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),mbPublicStatus)
            End Get
        End Property

        ''' <summary>
        ''' When this is False the status at index 4 was not sent and its value is a default.
        ''' </summary>
        Public ReadOnly Property GetSessionDataAuditResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),Boolean)
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSessionDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Slot layout: 0 session, 1 client, 2 documents, 3 status, 4 status-present flag.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Session() As mbPublicSession
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),mbPublicSession)
            End Get
        End Property

        Public ReadOnly Property Client() As mbClientObject
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),mbClientObject)
            End Get
        End Property

        Public ReadOnly Property Documents() As mbDocumentContainer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),mbDocumentContainer())
            End Get
        End Property

        Public ReadOnly Property GetSessionDataResult() As mbPublicStatus
            Get
                Me.RaiseExceptionIfNecessary
                ' With three out values ahead of it, the status lands at index 3.
                Return CType(Me.results(3),mbPublicStatus)
            End Get
        End Property

        Public ReadOnly Property GetSessionDataResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),Boolean)
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Slot layout: 0 assembly name, 1 version, 2 version-present flag, 3 build date, 4
        ''' build-date-present flag, 5 result, 6 result-present flag.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property AssemblyName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property Version() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot converts to 0, so a 0 here is only meaningful when
                ' VersionSpecified is True.
                Return CType(Me.results(1),Integer)
            End Get
        End Property

        Public ReadOnly Property VersionSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Boolean)
            End Get
        End Property

        Public ReadOnly Property BuildDate() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot converts to the default Date, so check BuildDateSpecified before
                ' using this value.
                Return CType(Me.results(3),Date)
            End Get
        End Property

        Public ReadOnly Property BuildDateSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),Boolean)
            End Get
        End Property

        Public ReadOnly Property GetVersionResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Unlike the other operations, this call's return value is a Boolean rather than
                ' an mbPublicStatus, placed after all six out slots at index 5.
                Return CType(Me.results(5),Boolean)
            End Get
        End Property

        Public ReadOnly Property GetVersionResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(6),Boolean)
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelSessionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Slot layout: 0 status, 1 status-present flag; the call returns no out values.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property CancelSessionResult() As mbPublicStatus
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),mbPublicStatus)
            End Get
        End Property

        Public ReadOnly Property CancelSessionResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' False means the response carried no status, and CancelSessionResult then holds
                ' no reported outcome.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class

End Namespace
