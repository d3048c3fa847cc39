Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Each delegate has the standard sender and e event shape and is tied to its own
''' CompletedEventArgs type. A handler written for one operation cannot be attached to another
''' operation's completion event. The GeneratedCode attribute marks these as produced by the
''' wsdl tool, so regenerating the proxy overwrites hand edits in this file.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub loadUser3CompletedEventHandler(ByVal sender As Object, ByVal e As loadUser3CompletedEventArgs)

''' <summary>
''' The sender parameter is typed Object, so a handler that needs the object which raised the
''' completion must cast sender back to that type before using it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub saveUser2CompletedEventHandler(ByVal sender As Object, ByVal e As saveUser2CompletedEventArgs)

''' <summary>
''' A method whose e is declared as saveUser2CompletedEventArgs will not convert to this delegate
''' type, even though both handlers share the same shape.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub saveUser3CompletedEventHandler(ByVal sender As Object, ByVal e As saveUser3CompletedEventArgs)

''' <summary>
''' The delegate is a Sub, so nothing a handler returns reaches the caller, and any value it builds
''' from e must be stored elsewhere.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub loadCommission2CompletedEventHandler(ByVal sender As Object, ByVal e As loadCommission2CompletedEventArgs)

''' <summary>
''' Several handlers can share one multicast instance of this type. They run in the order they were
''' attached, and an exception in one stops the rest from running.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub saveCommission2CompletedEventHandler(ByVal sender As Object, ByVal e As saveCommission2CompletedEventArgs)

''' <summary>
''' loadClient2, loadClient3 and loadClient4 each need a handler matching their own numbered
''' args type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub loadClient4CompletedEventHandler(ByVal sender As Object, ByVal e As loadClient4CompletedEventArgs)

''' <summary>
''' Because e's type is fixed by this signature, a handler can read saveClient2CompletedEventArgs
''' members directly without casting e.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub saveClient2CompletedEventHandler(ByVal sender As Object, ByVal e As saveClient2CompletedEventArgs)

''' <summary>
''' This type binds only to methods taking loadClient3CompletedEventArgs, so a method written for
''' loadClient4 args fails to bind here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub loadClient3CompletedEventHandler(ByVal sender As Object, ByVal e As loadClient3CompletedEventArgs)

''' <summary>
''' Under VB relaxed delegate conversion, a method declaring e As Object can also bind here, but it
''' must then cast e to reach loadClient2-specific members.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub loadClient2CompletedEventHandler(ByVal sender As Object, ByVal e As loadClient2CompletedEventArgs)

''' <summary>
''' ExecSQL2 and ExecSQL2Scalar have separate args types, so their handlers are not
''' interchangeable.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub ExecSQL2CompletedEventHandler(ByVal sender As Object, ByVal e As ExecSQL2CompletedEventArgs)

''' <summary>
''' Both parameters are passed ByVal, so reassigning e inside one handler does not change what the
''' next handler in the list receives.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub ExecSQL2ScalarCompletedEventHandler(ByVal sender As Object, ByVal e As ExecSQL2ScalarCompletedEventArgs)

''' <summary>
''' Relaxed delegate conversion also lets a parameterless Sub be attached here, which suits a
''' handler that only needs to know the call finished.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetAdminSummaryDatasetCompletedEventHandler(ByVal sender As Object, ByVal e As GetAdminSummaryDatasetCompletedEventArgs)

''' <summary>
''' VB type names are case-insensitive, so no other type in this namespace may differ from this name
''' only in letter case.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub getDataSetWS2CompletedEventHandler(ByVal sender As Object, ByVal e As getDataSetWS2CompletedEventArgs)

''' <summary>
''' The delegate is declared Public at file level rather than nested, so code anywhere in the
''' project can declare variables of this handler type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub LoadGridConfigCompletedEventHandler(ByVal sender As Object, ByVal e As LoadGridConfigCompletedEventArgs)

''' <summary>
''' Its signature mirrors the neighbouring handlers, and only the args type separates
''' AddUserGridConfigRows completion from the others.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub AddUserGridConfigRowsCompletedEventHandler(ByVal sender As Object, ByVal e As AddUserGridConfigRowsCompletedEventArgs)

''' <summary>
''' One method cannot serve both this delegate and AddUserGridConfigRows's unless its e is declared
''' as a common base such as Object.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub DeleteUserGridConfigRowsCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteUserGridConfigRowsCompletedEventArgs)

''' <summary>
''' RemoveHandler removes only a delegate that refers to the same method and target as the one
''' added, and AddressOf on that same method meets this.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub SaveGridConfigCompletedEventHandler(ByVal sender As Object, ByVal e As SaveGridConfigCompletedEventArgs)

''' <summary>
''' SaveGridConfigForAllUsers has its own handler type, distinct from SaveGridConfig's.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub SaveGridConfigForAllUsersCompletedEventHandler(ByVal sender As Object, ByVal e As SaveGridConfigForAllUsersCompletedEventArgs)

''' <summary>
''' The signature is fixed, so a handler that needs extra context must take it from fields or a
''' lambda closure rather than from extra parameters.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub ComplianceLoadBranchCompletedEventHandler(ByVal sender As Object, ByVal e As ComplianceLoadBranchCompletedEventArgs)

''' <summary>
''' Loading and saving branch compliance data use two separate handler types, so one strictly typed
''' method cannot be attached to both.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub ComplianceSaveBranchCompletedEventHandler(ByVal sender As Object, ByVal e As ComplianceSaveBranchCompletedEventArgs)

''' <summary>
''' Whatever the operation reports arrives through e, because a Sub handler has no way to hand back
''' a result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub IsExcelInstalledCompletedEventHandler(ByVal sender As Object, ByVal e As IsExcelInstalledCompletedEventArgs)

''' <summary>
''' A lambda with matching parameters, such as Sub(s, e) ..., converts to this type and can capture
''' the caller's local variables.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub ContactLoadCompletedEventHandler(ByVal sender As Object, ByVal e As ContactLoadCompletedEventArgs)

''' <summary>
''' Attaching the same handler twice adds two entries, so it runs twice per completion until it has
''' been removed twice.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub ContactSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ContactSaveCompletedEventArgs)

''' <summary>
''' The handler runs on whatever thread raises it, so code that touches UI controls must marshal
''' back if that thread is not the UI thread.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetServerTimeCompletedEventHandler(ByVal sender As Object, ByVal e As GetServerTimeCompletedEventArgs)

''' <summary>
''' Delegate instances are immutable, so combining handlers creates a new delegate and leaves any
''' earlier copy unchanged.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub UploadFile2CompletedEventHandler(ByVal sender As Object, ByVal e As UploadFile2CompletedEventArgs)

''' <summary>
''' This type is unrelated to UploadFile2's handler type despite the paired names, so each needs its
''' own method or an Object-typed e.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetFile2CompletedEventHandler(ByVal sender As Object, ByVal e As GetFile2CompletedEventArgs)

''' <summary>
''' GetReceiptsReconciled2 and GetReceiptsReconciled3 each accept only their own args type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetReceiptsReconciled2CompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiptsReconciled2CompletedEventArgs)

''' <summary>
''' Delegate.Combine given a Nothing operand returns the other operand unchanged, so building up
''' handlers from an empty variable of this type needs no special case.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetReceiptsReconciled3CompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiptsReconciled3CompletedEventArgs)

''' <summary>
''' Invoking a variable of this type that holds Nothing throws NullReferenceException, whereas
''' RaiseEvent on an event with no handlers does nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub SendStringDataCompletedEventHandler(ByVal sender As Object, ByVal e As SendStringDataCompletedEventArgs)

''' <summary>
''' GetToken and GetToken2 are separate operations, and each handler type accepts only its own
''' args.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetTokenCompletedEventHandler(ByVal sender As Object, ByVal e As GetTokenCompletedEventArgs)

''' <summary>
''' Moving a caller from GetToken to GetToken2 means changing both the handler's e type and the
''' delegate type the handler is wrapped in.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetToken2CompletedEventHandler(ByVal sender As Object, ByVal e As GetToken2CompletedEventArgs)
