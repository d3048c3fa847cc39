' Completion-event argument classes serve asynchronous web-service calls such as SendSMS,
' SMSStatus, GetReply and CheckNumber, one class per operation. Each stores the results array
' handed to its Friend constructor, while AsyncCompletedEventArgs keeps the error, cancellation
' flag and caller state. Reading Result first calls RaiseExceptionIfNecessary, which throws if the
' call failed or was cancelled, and only then converts the first results element to the
' operation's return type. Code outside this assembly can read these objects but cannot create
' them. Option Strict Off lets the CType conversions follow VB's loose rules.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace textanywhereWS
	
	''' <summary>
	''' Holds the Integer result of SendSMS; CType turns a Nothing element into 0 rather than
	''' throwing, so a 0 cannot be told apart from an absent value.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class SendSMSCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Results in the order the call returned them; Result reads only element 0, so an empty
		''' array makes it throw IndexOutOfRangeException.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' Friend, so only this assembly builds it; the base keeps exception, cancelled and
		''' userState for Error, Cancelled and UserState.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As Integer
			Get
				' Throws TargetInvocationException wrapping Error when the call failed, or
				' InvalidOperationException when it was cancelled, so the results array is not
				' read after a failed call.
				Me.RaiseExceptionIfNecessary()
				Return CType(Me.results(0), Integer)
			End Get
		End Property
	End Class
	
	''' <summary>
	''' Holds the String result of SendSMSEx; a Nothing element comes back as Nothing, not an empty
	''' string.
	''' </summary>
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Class SendSMSExCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		Private results() As Object
		
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary()
				Return CType(Me.results(0), String)
			End Get
		End Property
	End Class
	
	''' <summary>
	''' Holds the Integer result of SMSStatus, read the same way as SendSMS's, with Nothing also
	''' becoming 0.
	''' </summary>
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class SMSStatusCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		Private results() As Object
		
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As Integer
			Get
				Me.RaiseExceptionIfNecessary()
				Return CType(Me.results(0), Integer)
			End Get
		End Property
	End Class
	
	''' <summary>
	''' Holds the String result of SMSStatusEx; failure and cancellation surface as exceptions from
	''' Result.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class SMSStatusExCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		Private results() As Object
		
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary()
				Return CType(Me.results(0), String)
			End Get
		End Property
	End Class
	
	''' <summary>
	''' Holds the String result of GetReply, guarded by the same failure and cancellation check.
	''' </summary>
	<System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Class GetReplyCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		Private results() As Object
		
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary()
				Return CType(Me.results(0), String)
			End Get
		End Property
	End Class
	
	''' <summary>
	''' Holds the String result of GetReplyByClientRef, read from element 0 after the same check.
	''' </summary>
	<System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Class GetReplyByClientRefCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		Private results() As Object
		
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary()
				Return CType(Me.results(0), String)
			End Get
		End Property
	End Class
	
	''' <summary>
	''' Holds the String result of DeleteReply; the outcome comes back as text, not as a Boolean.
	''' </summary>
	<System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Class DeleteReplyCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		Private results() As Object
		
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary()
				Return CType(Me.results(0), String)
			End Get
		End Property
	End Class
	
	''' <summary>
	''' Holds the String result of GetTextInbound, read from element 0 after the failure check.
	''' </summary>
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class GetTextInboundCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		Private results() As Object
		
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary()
				Return CType(Me.results(0), String)
			End Get
		End Property
	End Class
	
	''' <summary>
	''' The XML returned by GetTextInboundXML arrives as a plain String, so any parsing is left to
	''' the reader of Result.
	''' </summary>
	<System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute()>  _
	Public Class GetTextInboundXMLCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		Private results() As Object
		
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary()
				Return CType(Me.results(0), String)
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute()>  _
	Partial Public Class ServiceTestCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' The class is declared Partial, so other declarations may add members; this field and
		''' Result work as in the classes above.
		''' </summary>
		Private results() As Object
		
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As String
			Get
				' VB accepts a call to an argument-less Sub without parentheses; the behaviour
				' matches the calls above.
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class
	
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Partial Public Class CheckNumberCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Holds the String result of CheckNumber with the same throw-then-read order as the other
		''' classes.
		''' </summary>
		Private results() As Object
		
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class
	
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")> _
    Partial Public Class FormatNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the String result of FormatNumber; only the indentation differs from its
        ''' neighbours.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType converts a non-string element with VB rules, e.g. an Integer 5 becomes
                ' "5".
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class
End Namespace
