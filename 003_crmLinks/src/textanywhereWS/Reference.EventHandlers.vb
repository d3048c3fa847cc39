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
	''' The completion delegates of the gateway proxy's Async calls (one per operation).
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub SendSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendSMSCompletedEventArgs)
	
	''' <summary>
	''' Each gateway delegate is paired with its own CompletedEventArgs type named after the
	''' operation, so a handler receives that operation's typed arguments.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub SendSMSExCompletedEventHandler(ByVal sender As Object, ByVal e As SendSMSExCompletedEventArgs)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub SMSStatusCompletedEventHandler(ByVal sender As Object, ByVal e As SMSStatusCompletedEventArgs)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub SMSStatusExCompletedEventHandler(ByVal sender As Object, ByVal e As SMSStatusExCompletedEventArgs)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub GetReplyCompletedEventHandler(ByVal sender As Object, ByVal e As GetReplyCompletedEventArgs)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub GetReplyByClientRefCompletedEventHandler(ByVal sender As Object, ByVal e As GetReplyByClientRefCompletedEventArgs)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub DeleteReplyCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteReplyCompletedEventArgs)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub GetTextInboundCompletedEventHandler(ByVal sender As Object, ByVal e As GetTextInboundCompletedEventArgs)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub GetTextInboundXMLCompletedEventHandler(ByVal sender As Object, ByVal e As GetTextInboundXMLCompletedEventArgs)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub ServiceTestCompletedEventHandler(ByVal sender As Object, ByVal e As ServiceTestCompletedEventArgs)
	
	''' <summary>
	''' CheckNumber and FormatNumber follow the same pattern as the send and status delegates above.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub CheckNumberCompletedEventHandler(ByVal sender As Object, ByVal e As CheckNumberCompletedEventArgs)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub FormatNumberCompletedEventHandler(ByVal sender As Object, ByVal e As FormatNumberCompletedEventArgs)
	
	''' <summary>
	''' The codes SendSMS and SMSStatus return: MSG_OK when the gateway took the message, MSG_NO_ACCT and
	''' MSG_POST_HELD for the account, MSG_SMS_* for a refused message, MSG_DEL_* for its delivery state
	''' (48 and 49 are two more delivery states, matched by number).
	''' </summary>
	Public Class TextAnywhere_MessageControl
		''' <summary>
		''' Const values are copied into the code of every caller when it compiles, so changing one
		''' here has no effect on another assembly until that assembly is rebuilt. MSG_OK starts at
		''' 1, so a returned 0 matches no constant in this class.
		''' </summary>
		Public Const MSG_OK As Integer = 1
		''' <summary>
		''' MSG_NO_ACCT (2) and MSG_POST_HELD (3) sit between MSG_OK and the message codes, so a
		''' test for success must compare with MSG_OK itself rather than with a range.
		''' </summary>
		Public Const MSG_NO_ACCT As Integer = 2
		Public Const MSG_POST_HELD As Integer = 3
		''' <summary>
		''' MSG_SMS_FAILED through MSG_SMS_MSGENCODING run without gaps from 10 to 21, so a code
		''' from 10 to 21 is always one of the refusal codes.
		''' </summary>
		Public Const MSG_SMS_FAILED As Integer = 10
		Public Const MSG_SMS_CRED As Integer = 11
		Public Const MSG_SMS_COID As Integer = 12
		Public Const MSG_SMS_ORIG As Integer = 13
		Public Const MSG_SMS_OTYPE As Integer = 14
		Public Const MSG_SMS_DEST As Integer = 15
		Public Const MSG_SMS_RTYPE As Integer = 16
		Public Const MSG_SMS_CREF As Integer = 17
		Public Const MSG_SMS_BREF As Integer = 18
		Public Const MSG_SMS_BODY As Integer = 19
		Public Const MSG_SMS_MSGTYPE As Integer = 20
		Public Const MSG_SMS_MSGENCODING As Integer = 21
		''' <summary>
		''' The delivery codes run without gaps from 38 to 46 and then skip to 50. Nothing in this
		''' class is defined as 47.
		''' </summary>
		Public Const MSG_DEL_FAILED As Integer = 38
		Public Const MSG_DEL_NOMESSAGE As Integer = 39
		Public Const MSG_DEL_QUEUED As Integer = 40
		Public Const MSG_DEL_ACCEPTED As Integer = 41
		Public Const MSG_DEL_REJECTED As Integer = 42
		Public Const MSG_DEL_HELD As Integer = 43
		Public Const MSG_DEL_DELIVERED As Integer = 44
		Public Const MSG_DEL_SUBMITFAIL As Integer = 45
		Public Const MSG_DEL_ACKED As Integer = 46
		''' <summary>
		''' MSG_DEL_NUMNOTREC is 50, outside the 38 to 46 run, so a range check that stops at 46
		''' does not catch it.
		''' </summary>
		Public Const MSG_DEL_NUMNOTREC As Integer = 50
	End Class
End Namespace
