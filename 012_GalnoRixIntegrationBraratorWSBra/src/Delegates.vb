Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel

' The delegates of Service1's completion events, and the three completion EventArgs that
' Reference.vb lacks (ChangePassword, GetIndividual, AddUser); the client itself is in Service1.vb.

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub GetBraratorLogonTokenCompletedEventHandler(ByVal sender As Object, ByVal e As GetBraratorLogonTokenCompletedEventArgs)

''' <summary>
''' The WithOriginator call has its own delegate and EventArgs type, separate from those of
''' GetBraratorLogonToken.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub GetBraratorLogonTokenWithOriginatorCompletedEventHandler(ByVal sender As Object, ByVal e As GetBraratorLogonTokenWithOriginatorCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub GetBraratorRCMAddressCompletedEventHandler(ByVal sender As Object, ByVal e As GetBraratorRCMAddressCompletedEventArgs)

''' <summary>
''' ChangePassword's EventArgs is defined further down in this file, and its Result is a
''' BraratorResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub ChangePasswordCompletedEventHandler(ByVal sender As Object, ByVal e As ChangePasswordCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub GetIndividualCompletedEventHandler(ByVal sender As Object, ByVal e As GetIndividualCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub ChangeUserDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As ChangeUserDetailsCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub SetFirmsProviderAgencyCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SetFirmsProviderAgencyCodeCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub QueryFirmsAgencyCodeCompletedEventHandler(ByVal sender As Object, ByVal e As QueryFirmsAgencyCodeCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub AddUserCompletedEventHandler(ByVal sender As Object, ByVal e As AddUserCompletedEventArgs)

''' <summary>
''' AddUser2 and AddSubagency2 have EventArgs types of their own, distinct from those of AddUser and
''' AddSubagency.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub AddUser2CompletedEventHandler(ByVal sender As Object, ByVal e As AddUser2CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub AddSubagencyCompletedEventHandler(ByVal sender As Object, ByVal e As AddSubagencyCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub AddSubagency2CompletedEventHandler(ByVal sender As Object, ByVal e As AddSubagency2CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub AddVendorCompletedEventHandler(ByVal sender As Object, ByVal e As AddVendorCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub ChangeFRNCompletedEventHandler(ByVal sender As Object, ByVal e As ChangeFRNCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub ChangeRegisteredAddressCompletedEventHandler(ByVal sender As Object, ByVal e As ChangeRegisteredAddressCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
Public Delegate Sub MedicalConditionLookupCompletedEventHandler(ByVal sender As Object, ByVal e As MedicalConditionLookupCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class ChangePasswordCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the call's return values as objects. Result reads only the first, so the array must
    ''' hold at least one item when Result is read.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in this assembly builds it. exception and cancelled go to the base
    ''' class, which keeps them as Error and Cancelled for RaiseExceptionIfNecessary.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array is kept as given, not copied.
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BraratorResponse
        Get
            ' Throws before the value is read: InvalidOperationException when the call was
            ' cancelled, and TargetInvocationException wrapping Error when the call failed.
            Me.RaiseExceptionIfNecessary
            ' A CType to a class gives Nothing for a Nothing value and throws InvalidCastException
            ' for an object of another type.
            Return CType(Me.results(0),BraratorResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetIndividualCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Same shape as ChangePassword's: the first item is the result.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' This Result is a BraratorIndividual, not a BraratorResponse.
    ''' </summary>
    Public ReadOnly Property Result() As BraratorIndividual
        Get
            ' A failed or cancelled GetIndividual therefore throws here rather than returning
            ' Nothing.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),BraratorIndividual)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class AddUserCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' One slot per return value; AddUser's result sits in slot 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Built the same way as the other two: the error and cancel state go to the base class, and
    ''' the values are kept in results.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BraratorResponse
        Get
            ' Reading Result after a failed AddUser throws, so a handler that must not throw
            ' should check Error or Cancelled first.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),BraratorResponse)
        End Get
    End Property
End Class
