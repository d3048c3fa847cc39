' Defines the data types and completion arguments that a SOAP client proxy uses for its web
' service calls. XmlSerializer fills each response class from a reply, matching each public
' property to an element of the same name within the XmlType namespace. BraratorResponse is the
' base of the logon-token and agency-code responses, while the add-vendor, add-subagency, add-user
' and individual types stand alone and repeat their members. Each CompletedEventArgs class holds
' the object array from an asynchronous call, and its Result property checks for error or
' cancellation before casting element zero to that call's return type. Option Strict On forbids
' implicit narrowing from Object, which is why each Result uses an explicit CType.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/")>  _
Partial Public Class BraratorLogonTokenResponse
    Inherits BraratorResponse
    
    ''' <summary>
    ''' Inherits the four BraratorResponse members. When written, those base members come before
    ''' LogonResult and LogonToken. The namespace in XmlType must match the service schema, or
    ''' elements will not bind.
    ''' </summary>
    Private logonResultField As String
    
    ''' <summary>
    ''' Stays Nothing when the reply has no LogonToken element, so a caller must test for Nothing
    ''' before passing the token on.
    ''' </summary>
    Private logonTokenField As String
    
    ''' <summary>
    ''' XmlSerializer reads and writes through this property, not the private field, so the element
    ''' name follows the property name; renaming the property changes the expected element and the
    ''' value stops binding.
    ''' </summary>
    Public Property LogonResult() As String
        Get
            Return Me.logonResultField
        End Get
        Set
            ' The setter is required because XmlSerializer maps only public properties that can be
            ' both read and written; a read-only property here would drop the element on
            ' deserialization.
            Me.logonResultField = value
        End Set
    End Property
    
    Public Property LogonToken() As String
        Get
            Return Me.logonTokenField
        End Get
        Set
            Me.logonTokenField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(BraratorLogonTokenResponse)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(BraratorQueryAgencyCodeResponse))>  _
Partial Public Class BraratorResponse
    
    ''' <summary>
    ''' BraratorResponse is the base of BraratorLogonTokenResponse and
    ''' BraratorQueryAgencyCodeResponse. The XmlInclude attributes on the class let XmlSerializer
    ''' build either subclass when a reply is declared as BraratorResponse and carries an
    ''' xsi:type. Removing either attribute makes such replies fail to deserialize. A new
    ''' subclass needs its own XmlInclude here.
    ''' </summary>
    Private logonTokenAcceptedField As Boolean
    
    ''' <summary>
    ''' A Boolean has no null state. When a reply omits the element, the value stays False, which
    ''' cannot be told apart from an explicit false.
    ''' </summary>
    Private successField As Boolean
    
    Private notesField As String
    
    Private exceptionMessageField As String
    
    ''' <summary>
    ''' Independent of Success. Nothing in these classes derives one flag from the other, so each
    ''' must be checked on its own.
    ''' </summary>
    Public Property LogonTokenAccepted() As Boolean
        Get
            Return Me.logonTokenAcceptedField
        End Get
        Set
            Me.logonTokenAcceptedField = value
        End Set
    End Property
    
    Public Property Success() As Boolean
        Get
            Return Me.successField
        End Get
        Set
            Me.successField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing when the element is absent, and an empty string when the element is present but
    ''' empty, so a Nothing check alone does not cover both cases.
    ''' </summary>
    Public Property Notes() As String
        Get
            Return Me.notesField
        End Get
        Set
            Me.notesField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A server message arrives here as ordinary data and raises nothing on the client, so it must
    ''' be checked explicitly alongside Success.
    ''' </summary>
    Public Property ExceptionMessage() As String
        Get
            Return Me.exceptionMessageField
        End Get
        Set
            Me.exceptionMessageField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/")>  _
Partial Public Class BraratorAddVendorResponse
    
    ''' <summary>
    ''' This class repeats the BraratorResponse members but does not inherit from it. Code
    ''' written against BraratorResponse cannot accept it, and a cast to BraratorResponse throws
    ''' InvalidCastException.
    ''' </summary>
    Private logonTokenAcceptedField As Boolean
    
    ''' <summary>
    ''' These fields are copies, not inherited members, so a change to BraratorResponse does not
    ''' reach this class and has to be repeated here by hand.
    ''' </summary>
    Private successField As Boolean
    
    Private notesField As String
    
    Private exceptionMessageField As String
    
    ''' <summary>
    ''' BraratorNumber and Password are the only members beyond the shared four. They are Nothing
    ''' when the reply omits them.
    ''' </summary>
    Private braratorNumberField As String
    
    ''' <summary>
    ''' SerializableAttribute covers private fields, so this password string is included whenever
    ''' the object goes through runtime serialization.
    ''' </summary>
    Private passwordField As String
    
    Public Property LogonTokenAccepted() As Boolean
        Get
            Return Me.logonTokenAcceptedField
        End Get
        Set
            Me.logonTokenAcceptedField = value
        End Set
    End Property
    
    Public Property Success() As Boolean
        Get
            Return Me.successField
        End Get
        Set
            Me.successField = value
        End Set
    End Property
    
    Public Property Notes() As String
        Get
            Return Me.notesField
        End Get
        Set
            Me.notesField = value
        End Set
    End Property
    
    Public Property ExceptionMessage() As String
        Get
            Return Me.exceptionMessageField
        End Get
        Set
            Me.exceptionMessageField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Declared after the four shared members, so XmlSerializer writes BraratorNumber fifth and
    ''' Password last; reordering the properties changes that element order.
    ''' </summary>
    Public Property BraratorNumber() As String
        Get
            Return Me.braratorNumberField
        End Get
        Set
            Me.braratorNumberField = value
        End Set
    End Property
    
    Public Property Password() As String
        Get
            Return Me.passwordField
        End Get
        Set
            Me.passwordField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/")>  _
Partial Public Class BraratorAddSubagencyResponse
    
    ''' <summary>
    ''' This type is separate from BraratorResponse and from BraratorAddVendorResponse, although
    ''' all three share the same member names. AddSubagency completes with a BraratorResponse
    ''' while AddSubagency2 completes with this type, so handlers for the two calls are not
    ''' interchangeable.
    ''' </summary>
    Private logonTokenAcceptedField As Boolean
    
    Private successField As Boolean
    
    Private notesField As String
    
    Private exceptionMessageField As String
    
    ''' <summary>
    ''' Same name and position as in BraratorAddVendorResponse, but the two classes share no type,
    ''' so code that fills one from the other must copy each property.
    ''' </summary>
    Private braratorNumberField As String
    
    Private passwordField As String
    
    Public Property LogonTokenAccepted() As Boolean
        Get
            Return Me.logonTokenAcceptedField
        End Get
        Set
            Me.logonTokenAcceptedField = value
        End Set
    End Property
    
    Public Property Success() As Boolean
        Get
            Return Me.successField
        End Get
        Set
            Me.successField = value
        End Set
    End Property
    
    Public Property Notes() As String
        Get
            Return Me.notesField
        End Get
        Set
            Me.notesField = value
        End Set
    End Property
    
    Public Property ExceptionMessage() As String
        Get
            Return Me.exceptionMessageField
        End Get
        Set
            Me.exceptionMessageField = value
        End Set
    End Property
    
    Public Property BraratorNumber() As String
        Get
            Return Me.braratorNumberField
        End Get
        Set
            Me.braratorNumberField = value
        End Set
    End Property
    
    Public Property Password() As String
        Get
            Return Me.passwordField
        End Get
        Set
            Me.passwordField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/")>  _
Partial Public Class BraratorAddUserResponse
    
    ''' <summary>
    ''' This type is separate from BraratorResponse. Unlike the vendor and subagency responses,
    ''' it has no BraratorNumber member.
    ''' </summary>
    Private logonTokenAcceptedField As Boolean
    
    Private successField As Boolean
    
    Private notesField As String
    
    Private exceptionMessageField As String
    
    ''' <summary>
    ''' Password is the fifth and last element here. Handler code taken from the vendor or subagency
    ''' responses that reads BraratorNumber will not compile against this type.
    ''' </summary>
    Private passwordField As String
    
    Public Property LogonTokenAccepted() As Boolean
        Get
            Return Me.logonTokenAcceptedField
        End Get
        Set
            Me.logonTokenAcceptedField = value
        End Set
    End Property
    
    Public Property Success() As Boolean
        Get
            Return Me.successField
        End Get
        Set
            Me.successField = value
        End Set
    End Property
    
    Public Property Notes() As String
        Get
            Return Me.notesField
        End Get
        Set
            Me.notesField = value
        End Set
    End Property
    
    Public Property ExceptionMessage() As String
        Get
            Return Me.exceptionMessageField
        End Get
        Set
            Me.exceptionMessageField = value
        End Set
    End Property
    
    Public Property Password() As String
        Get
            Return Me.passwordField
        End Get
        Set
            Me.passwordField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/")>  _
Partial Public Class BraratorIndividual
    
    ''' <summary>
    ''' Holds three of the four status members but no Notes. It does not inherit from
    ''' BraratorResponse and is not listed in that class's XmlInclude attributes, so it can never
    ''' arrive as a BraratorResponse result.
    ''' </summary>
    Private logonTokenAcceptedField As Boolean
    
    Private successField As Boolean
    
    Private exceptionMessageField As String
    
    ''' <summary>
    ''' An Integer member stays 0 when its element is absent, so an ID of 0 cannot be told apart
    ''' from a missing ID.
    ''' </summary>
    Private idField As Integer
    
    ''' <summary>
    ''' Date maps to an XML dateTime value. An absent element leaves Date.MinValue, which callers
    ''' must treat as no value rather than as a real logon time.
    ''' </summary>
    Private lastLogonTimeField As Date
    
    ''' <summary>
    ''' GroupID, VendorID, SubagencyID and ProviderID share the zero default described for ID, so a
    ''' 0 in any of them may mean the element was missing.
    ''' </summary>
    Private groupIDField As Integer
    
    Private vendorIDField As Integer
    
    Private subagencyIDField As Integer
    
    Private providerIDField As Integer
    
    ''' <summary>
    ''' Unlike the Integer members, each String member here is Nothing when absent and an empty
    ''' string when its element is present but empty.
    ''' </summary>
    Private iRNField As String
    
    Private usernameField As String
    
    Private emailAddressField As String
    
    Private firstNameField As String
    
    Private middleNameField As String
    
    Private surnameField As String
    
    Private phoneNumberField As String
    
    Private faxNumberField As String
    
    Private mobileField As String
    
    ''' <summary>
    ''' Property order sets element order: the three status members come first, then ID through
    ''' Mobile in the order they are declared.
    ''' </summary>
    Public Property LogonTokenAccepted() As Boolean
        Get
            Return Me.logonTokenAcceptedField
        End Get
        Set
            Me.logonTokenAcceptedField = value
        End Set
    End Property
    
    Public Property Success() As Boolean
        Get
            Return Me.successField
        End Get
        Set
            Me.successField = value
        End Set
    End Property
    
    Public Property ExceptionMessage() As String
        Get
            Return Me.exceptionMessageField
        End Get
        Set
            Me.exceptionMessageField = value
        End Set
    End Property
    
    Public Property ID() As Integer
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    Public Property LastLogonTime() As Date
        Get
            Return Me.lastLogonTimeField
        End Get
        Set
            Me.lastLogonTimeField = value
        End Set
    End Property
    
    Public Property GroupID() As Integer
        Get
            Return Me.groupIDField
        End Get
        Set
            Me.groupIDField = value
        End Set
    End Property
    
    Public Property VendorID() As Integer
        Get
            Return Me.vendorIDField
        End Get
        Set
            Me.vendorIDField = value
        End Set
    End Property
    
    Public Property SubagencyID() As Integer
        Get
            Return Me.subagencyIDField
        End Get
        Set
            Me.subagencyIDField = value
        End Set
    End Property
    
    Public Property ProviderID() As Integer
        Get
            Return Me.providerIDField
        End Get
        Set
            Me.providerIDField = value
        End Set
    End Property
    
    Public Property IRN() As String
        Get
            Return Me.iRNField
        End Get
        Set
            Me.iRNField = value
        End Set
    End Property
    
    Public Property Username() As String
        Get
            Return Me.usernameField
        End Get
        Set
            Me.usernameField = value
        End Set
    End Property
    
    Public Property EmailAddress() As String
        Get
            Return Me.emailAddressField
        End Get
        Set
            Me.emailAddressField = value
        End Set
    End Property
    
    Public Property FirstName() As String
        Get
            Return Me.firstNameField
        End Get
        Set
            Me.firstNameField = value
        End Set
    End Property
    
    Public Property MiddleName() As String
        Get
            Return Me.middleNameField
        End Get
        Set
            Me.middleNameField = value
        End Set
    End Property
    
    Public Property Surname() As String
        Get
            Return Me.surnameField
        End Get
        Set
            Me.surnameField = value
        End Set
    End Property
    
    Public Property PhoneNumber() As String
        Get
            Return Me.phoneNumberField
        End Get
        Set
            Me.phoneNumberField = value
        End Set
    End Property
    
    Public Property FaxNumber() As String
        Get
            Return Me.faxNumberField
        End Get
        Set
            Me.faxNumberField = value
        End Set
    End Property
    
    Public Property Mobile() As String
        Get
            Return Me.mobileField
        End Get
        Set
            Me.mobileField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/")>  _
Partial Public Class BraratorQueryAgencyCodeResponse
    Inherits BraratorResponse
    
    ''' <summary>
    ''' False both when the service reports no record and when the element is missing; the shown
    ''' code offers no way to tell the two apart.
    ''' </summary>
    Private recordExistsField As Boolean
    
    ''' <summary>
    ''' The two code strings are separate members, and nothing here ties them to RecordExists, so
    ''' each may be Nothing whatever that flag says.
    ''' </summary>
    Private indemnityCodeField As String
    
    Private nonIndemnityCodeField As String
    
    Public Property RecordExists() As Boolean
        Get
            Return Me.recordExistsField
        End Get
        Set
            Me.recordExistsField = value
        End Set
    End Property
    
    Public Property IndemnityCode() As String
        Get
            Return Me.indemnityCodeField
        End Get
        Set
            Me.indemnityCodeField = value
        End Set
    End Property
    
    Public Property NonIndemnityCode() As String
        Get
            Return Me.nonIndemnityCodeField
        End Get
        Set
            Me.nonIndemnityCodeField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetBraratorLogonTokenCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the return values passed in by the proxy. Result reads only element 0, and the base
    ''' class keeps Error, Cancelled and UserState.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in this assembly creates these args. Handing exception and cancelled to
    ''' the base constructor is what later lets RaiseExceptionIfNecessary block access to Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BraratorLogonTokenResponse
        Get
            ' Throws TargetInvocationException wrapping Error when the call failed, or
            ' InvalidOperationException when it was cancelled, so results is not read in either
            ' case.
            Me.RaiseExceptionIfNecessary
            ' Under Option Strict the narrowing from Object needs CType. A wrong runtime type
            ' throws InvalidCastException, while Nothing in element 0 comes back as Nothing.
            Return CType(Me.results(0),BraratorLogonTokenResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetBraratorLogonTokenWithOriginatorCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Same constructor pattern as GetBraratorLogonTokenCompletedEventArgs. userState is passed
    ''' through so a handler can match this completion to the call that started it.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BraratorLogonTokenResponse
        Get
            ' The check runs before the cast, so a failed call reports its own error instead of a
            ' cast or null-reference error from indexing results.
            Me.RaiseExceptionIfNecessary
            ' This event shares the BraratorLogonTokenResponse result type with
            ' GetBraratorLogonToken, so one handler body can read either result.
            Return CType(Me.results(0),BraratorLogonTokenResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetBraratorRCMAddressCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Returns a bare String, not a response object, so no Success or ExceptionMessage flags come
    ''' with it; a failure reaches the handler only through Error.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' If element 0 is Nothing, the result is Nothing, not an empty string.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class ChangeUserDetailsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' The ChangeUserDetails, SetFirmsProviderAgencyCode, AddSubagency, ChangeFRN and
    ''' ChangeRegisteredAddress completion args all declare this base type, so the same
    ''' result-reading code can serve each of them.
    ''' </summary>
    Public ReadOnly Property Result() As BraratorResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' The declared type is BraratorResponse, but through XmlInclude the object may be
            ' one of its subclasses. Test with TypeOf before casting down.
            Return CType(Me.results(0),BraratorResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SetFirmsProviderAgencyCodeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' When cancelled is True, reading Result throws even if results holds data.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BraratorResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' Same BraratorResponse result as ChangeUserDetails, with the same Error and
            ' Cancelled checks needed before reading it.
            Return CType(Me.results(0),BraratorResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class QueryFirmsAgencyCodeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Typed as the subclass, so a reply that deserialized as a plain BraratorResponse makes the
    ''' cast below throw InvalidCastException rather than return a partial object.
    ''' </summary>
    Public ReadOnly Property Result() As BraratorQueryAgencyCodeResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' The result is BraratorQueryAgencyCodeResponse, so RecordExists and both codes are
            ' read from the typed object with no further cast.
            Return CType(Me.results(0),BraratorQueryAgencyCodeResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class AddUser2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' A reply whose Success is False still reaches this property without error. A failure reported
    ''' by the service is read from Success and ExceptionMessage, not from the completion's Error.
    ''' </summary>
    Public ReadOnly Property Result() As BraratorAddUserResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' This yields BraratorAddUserResponse, which does not derive from BraratorResponse
            ' and cannot go to code expecting that base type.
            Return CType(Me.results(0),BraratorAddUserResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class AddSubagencyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BraratorResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' AddSubagency completes with the base BraratorResponse, which has no BraratorNumber
            ' or Password. Those two values come back only through AddSubagency2.
            Return CType(Me.results(0),BraratorResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class AddSubagency2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BraratorAddSubagencyResponse
        Get
            ' Without this check, a failed call would go straight to indexing results, and the
            ' real error would be hidden behind whatever the index or cast throws.
            Me.RaiseExceptionIfNecessary
            ' This yields BraratorAddSubagencyResponse, a type unrelated to the BraratorResponse
            ' returned by AddSubagency.
            Return CType(Me.results(0),BraratorAddSubagencyResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class AddVendorCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Any object in element 0 other than a BraratorAddVendorResponse or Nothing causes
    ''' InvalidCastException here, because the type shares no base with the other responses.
    ''' </summary>
    Public ReadOnly Property Result() As BraratorAddVendorResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' This yields BraratorAddVendorResponse, a standalone type. A cast to
            ' BraratorResponse throws.
            Return CType(Me.results(0),BraratorAddVendorResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class ChangeFRNCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' One private array per instance. The base class supplies Error, Cancelled and UserState, so
    ''' this class adds only the return values.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BraratorResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' The result is the base BraratorResponse, so only Success, LogonTokenAccepted,
            ' Notes and ExceptionMessage are available unless the object is a subclass.
            Return CType(Me.results(0),BraratorResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class ChangeRegisteredAddressCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BraratorResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' Same base BraratorResponse result as ChangeFRN, read only after Error and
            ' Cancelled are checked.
            Return CType(Me.results(0),BraratorResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class MedicalConditionLookupCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Like GetBraratorRCMAddress, this result is a bare String with no status flags beside it, so
    ''' an empty or Nothing value is the only sign the lookup found nothing.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Reached only after the check above passes. A cancelled lookup throws
            ' InvalidOperationException instead of returning whatever string the array holds.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class
