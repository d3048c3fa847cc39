' Declares two groups of types. The Evdetec namespace holds completion-event argument classes for
' asynchronous web-service calls: each one stores the call's results array and exposes element 0,
' cast to the call's return type, through Result. Before it returns anything, Result rethrows the
' call's error or reports a cancellation. The VEx namespace holds XML-serializable classes for an
' instruction document whose root element is Instruction. An InsertInstruction body inside it
' branches into parties (Packager, PManager, Lender, ReturnSource, Assign), each split into a Firm
' and a Processor that reuse the shared Name, Contact and Address types. Only Instruction's string
' setters check their input, and Contact adds helpers that grow its phone and email arrays one
' entry at a time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Evdetec
    
    ''' <summary>
    ''' Completion-event arguments for the asynchronous GetVExLenders call. The base class holds the
    ''' error, the cancel flag and the caller's user state, and this class adds only the raw results
    ''' array that Result unpacks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVExLendersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call. Result reads only index 0, so whoever builds these
        ''' arguments must pass an array with at least one element, or Result throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in the same assembly can create these arguments. The
        ''' exception, cancelled flag and userState pass straight to AsyncCompletedEventArgs, which
        ''' exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Arrays are reference types, so only the reference is kept; changes the creator later
            ' makes to that same array show through Result.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed view of the call's return value, for handlers that subscribe to the completion
        ''' event.
        ''' </summary>
        Public ReadOnly Property Result() As VExLender()
            Get
                ' AsyncCompletedEventArgs.RaiseExceptionIfNecessary throws a
                ' TargetInvocationException wrapping Error when the call failed, and an
                ' InvalidOperationException when it was cancelled. Handlers should therefore test
                ' Error and Cancelled before they touch Result.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element casts to Nothing, so an empty reply arrives as Nothing rather
                ' than as a zero-length array. An element of any other type throws
                ' InvalidCastException here.
                Return CType(Me.results(0),VExLender())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as the lender arguments, for GetVExReportTypes; only the element type of the
    ''' returned array differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVExReportTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's raw return values; only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor: the base class keeps the error, cancel flag and user state, and this
        ''' class keeps the results reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this on a failed or cancelled call throws instead of returning Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As VExReportType()
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 is cast to a VExReportType array; a Nothing element gives Nothing.
                Return CType(Me.results(0),VExReportType())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetVExValuers. The shape matches the other list-returning calls
    ''' above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVExValuersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results; element 0 holds the valuer array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in this assembly can construct these arguments, because the constructor is
        ''' Friend.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the valuer array after the error and cancellation checks.
        ''' </summary>
        Public ReadOnly Property Result() As VExValuer()
            Get
                ' Throws when Error is set or when Cancelled is True, before any cast is tried.
                Me.RaiseExceptionIfNecessary
                ' An element that is not a VExValuer array throws InvalidCastException.
                Return CType(Me.results(0),VExValuer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for SubmitVExInstruction. This call and the three submit calls below
    ''' return a single String rather than an array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SubmitVExInstructionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results; element 0 holds the String reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base class stores the exception, cancelled flag and userState; only the results
        ''' reference is kept here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The reply string of the submit call, available only when the call neither failed nor was
        ''' cancelled.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the call's failure wrapped in TargetInvocationException, or throws
                ' InvalidOperationException on cancel.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element comes back as Nothing. Because Option Strict is Off, CType to
                ' String also converts some non-string values instead of rejecting them.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for SubmitIncomingInstructionMessage, with the same String-returning
    ''' shape as the other submit calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SubmitIncomingInstructionMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results array; element 0 holds the reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend: only this assembly builds these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The String reply, guarded by the base-class error and cancel checks.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Must run before the cast so that a failed call never yields a misleading
                ' Nothing.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String; a Nothing element gives Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for SubmitVexClientStatusMessage; Result is a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SubmitVexClientStatusMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results array; Result uses only its first slot.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes error, cancel flag and state to the base class and keeps the results reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reply string, readable only after a successful, uncancelled call.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws TargetInvocationException or InvalidOperationException for a failed or
                ' cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String; an empty results array would throw
                ' IndexOutOfRangeException here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for SubmitVexClientLodgedMessage, the last of the String-returning
    ''' submit calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SubmitVexClientLodgedMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results array; element 0 holds the reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, used by code in this assembly when the call completes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reply string, guarded by the base-class checks.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Surfaces any error or cancellation of the call as an exception before the cast.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String; a Nothing element gives Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace

Namespace VEx
    
    ''' <summary>
    ''' Root of the serialized document. XmlRoot with an empty namespace makes the root element a
    ''' plain Instruction with no namespace. The XML serializer reads and writes only the public
    ''' properties, so every string setter's length check runs on deserialization too, and an
    ''' over-long element makes Deserialize fail.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class Instruction
        
        ''' <summary>
        ''' The values of the ReadyToSend flag: 0 until the instruction is marked ready.
        ''' </summary>
        Public Enum ReadyToSendStatus
            ''' <summary>
            ''' Matches the Integer default of readyToSendField, so a newly built or deserialized
            ''' Instruction reads as Pending until ReadyToSend is set.
            ''' </summary>
            Pending = 0
        End Enum
        
        ''' <summary>
        ''' The values of the IsSent flag: 0 until the instruction is sent.
        ''' </summary>
        Public Enum IsSentStatus
            ''' <summary>
            ''' Matches the zero default of isSentField, so IsSent reads as Pending until it is set.
            ''' </summary>
            Pending = 0
        End Enum
        
        ''' <summary>
        ''' Backing field for InstructionRef. Because the field is private, the serializer goes
        ''' through the checked property rather than writing here directly.
        ''' </summary>
        Private instructionRefField As String
        
        ''' <summary>
        ''' Backing field for InstructionRef1; the same 25-character limit applies.
        ''' </summary>
        Private instructionRef1Field As String
        
        ''' <summary>
        ''' Backing field for InstructionRef2; 25-character limit.
        ''' </summary>
        Private instructionRef2Field As String
        
        ''' <summary>
        ''' Backing field for InstructionRef3; 25-character limit.
        ''' </summary>
        Private instructionRef3Field As String
        
        ''' <summary>
        ''' Backing field for InstructionDX; it shares the 25-character limit of the reference
        ''' fields.
        ''' </summary>
        Private instructionDXField As String
        
        ''' <summary>
        ''' Backing field for SourceGUID, stored as text and limited to 32 characters.
        ''' </summary>
        Private sourceGUIDField As String
        
        ''' <summary>
        ''' A Date value type, so it holds Date.MinValue until set and is always written to XML,
        ''' even when unset.
        ''' </summary>
        Private whenCreatedField As Date
        
        ''' <summary>
        ''' An Integer flag; only 0 has a name (ReadyToSendStatus.Pending), and no code here limits
        ''' the range.
        ''' </summary>
        Private readyToSendField As Integer
        
        ''' <summary>
        ''' An Integer flag; 0 is IsSentStatus.Pending. Nothing here ties it to whenSentField.
        ''' </summary>
        Private isSentField As Integer
        
        ''' <summary>
        ''' Defaults to Date.MinValue and is always serialized, just like whenCreatedField.
        ''' </summary>
        Private whenSentField As Date
        
        ''' <summary>
        ''' Body of the instruction. It stays Nothing until assigned, and the serializer leaves out
        ''' the element while it is Nothing.
        ''' </summary>
        Private insertInstructionField As InsertInstruction
        
        ''' <summary>
        ''' The only validation is on length: contents and format are not checked.
        ''' </summary>
        Public Property InstructionRef() As String
            Get
                Return Me.instructionRefField
            End Get
            Set
                ' Len returns 0 for Nothing, so assigning Nothing passes. A 26-character value
                ' throws, and the earlier value stays in place because the assignment below never
                ' runs.
                If (Len(value) > 25) Then
                    ' Callers can catch this only as System.Exception; the message text is the
                    ' only thing that shows which property rejected the value.
                    Throw New System.Exception("InstructionRef limited to 25 characters")
                End If
                Me.instructionRefField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same contract as InstructionRef: at most 25 characters, and Nothing is accepted.
        ''' </summary>
        Public Property InstructionRef1() As String
            Get
                Return Me.instructionRef1Field
            End Get
            Set
                ' A 25-character value passes, since the test is strictly greater than 25.
                If (Len(value) > 25) Then
                    Throw New System.Exception("InstructionRef1 limited to 25 characters")
                End If
                Me.instructionRef1Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same 25-character contract as the other reference properties.
        ''' </summary>
        Public Property InstructionRef2() As String
            Get
                Return Me.instructionRef2Field
            End Get
            Set
                ' Rejects 26 characters or more, and leaves the stored value unchanged.
                If (Len(value) > 25) Then
                    Throw New System.Exception("InstructionRef2 limited to 25 characters")
                End If
                Me.instructionRef2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same 25-character contract as the other reference properties.
        ''' </summary>
        Public Property InstructionRef3() As String
            Get
                Return Me.instructionRef3Field
            End Get
            Set
                ' Len(Nothing) is 0, so Nothing clears the field without an error.
                If (Len(value) > 25) Then
                    Throw New System.Exception("InstructionRef3 limited to 25 characters")
                End If
                Me.instructionRef3Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shares the 25-character limit of the reference properties.
        ''' </summary>
        Public Property InstructionDX() As String
            Get
                Return Me.instructionDXField
            End Get
            Set
                ' Throws before the assignment, so a rejected value never reaches
                ' instructionDXField.
                If (Len(value) > 25) Then
                    Throw New System.Exception("InstructionDX limited to 25 characters")
                End If
                Me.instructionDXField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text property limited to 32 characters.
        ''' </summary>
        Public Property SourceGUID() As String
            Get
                Return Me.sourceGUIDField
            End Get
            Set
                ' The limit fits a Guid written with ToString("N") (32 characters). The hyphenated
                ' ToString("D") form has 36 characters and would throw here.
                If (Len(value) > 32) Then
                    Throw New System.Exception("SourceGUID limited to 32 characters")
                End If
                Me.sourceGUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No check: any Date is accepted, including Date.MinValue.
        ''' </summary>
        Public Property WhenCreated() As Date
            Get
                Return Me.whenCreatedField
            End Get
            Set
                Me.whenCreatedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any Integer is accepted; ReadyToSendStatus names only the zero value.
        ''' </summary>
        Public Property ReadyToSend() As Integer
            Get
                Return Me.readyToSendField
            End Get
            Set
                Me.readyToSendField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any Integer is accepted. Setting it does not touch WhenSent, so callers must update both
        ''' themselves.
        ''' </summary>
        Public Property IsSent() As Integer
            Get
                Return Me.isSentField
            End Get
            Set
                Me.isSentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of IsSent; nothing here sets it when IsSent changes.
        ''' </summary>
        Public Property WhenSent() As Date
            Get
                Return Me.whenSentField
            End Get
            Set
                Me.whenSentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property has the same name as its type, and VB resolves each use by context. With no
        ''' XmlElement attribute, the child element is named InsertInstruction.
        ''' </summary>
        Public Property InsertInstruction() As InsertInstruction
            Get
                Return Me.insertInstructionField
            End Get
            Set
                Me.insertInstructionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Nested body of an Instruction. AnonymousType means the type has no named schema type of its
    ''' own, and with no XmlRoot it appears only as a child element. None of its setters check their
    ''' values.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class InsertInstruction
        
        ''' <summary>
        ''' Plain text; no length or content rule is enforced.
        ''' </summary>
        Private instructingSourceField As String
        
        ''' <summary>
        ''' Date value type: Date.MinValue until set, and always serialized.
        ''' </summary>
        Private instructionDateField As Date
        
        Private statusCodeField As InsertInstructionStatusCode
        
        ''' <summary>
        ''' Stored as free text rather than as a flag or an enum.
        ''' </summary>
        Private valuationReqdField As String
        
        Private mortgageTypeField As String
        
        ''' <summary>
        ''' Amounts here use Single, which keeps about seven significant digits: 123456.78 is stored
        ''' as 123456.78125.
        ''' </summary>
        Private mortgageReqdField As Single
        
        ''' <summary>
        ''' Single, like the other amounts, so large prices lose their cents.
        ''' </summary>
        Private purchasePriceField As Single
        
        Private approxValueField As Single
        
        Private feePaidField As Single
        
        ''' <summary>
        ''' Free-text currency code; no code links it to the Single amounts.
        ''' </summary>
        Private currencyField As String
        
        ''' <summary>
        ''' Single amount, defaulting to 0 when absent from the XML.
        ''' </summary>
        Private groundRentField As Single
        
        ''' <summary>
        ''' Integer defaulting to 0, so an absent term and a zero term look the same.
        ''' </summary>
        Private leaseHoldTermField As Integer
        
        Private tenureField As String
        
        ''' <summary>
        ''' Party blocks start as Nothing, and the serializer leaves out each one that is still
        ''' Nothing.
        ''' </summary>
        Private packagerField As Packager
        
        Private pManagerField As PManager
        
        Private lenderField As Lender
        
        ''' <summary>
        ''' Exposed through the keyword-escaped property [Return].
        ''' </summary>
        Private returnField As ReturnSource
        
        Private assignField As Assign
        
        ''' <summary>
        ''' Exposed through the keyword-escaped property [New].
        ''' </summary>
        Private newField As NewProperty
        
        Private borrowersField As Borrowers
        
        Private eaField As EA
        
        Private accessField As Access
        
        Private entryNotesField As String
        
        ''' <summary>
        ''' Free text, written as a CommentInstruction element.
        ''' </summary>
        Private commentInstructionField As String
        
        Public Property InstructingSource() As String
            Get
                Return Me.instructingSourceField
            End Get
            Set
                Me.instructingSourceField = value
            End Set
        End Property
        
        Public Property InstructionDate() As Date
            Get
                Return Me.instructionDateField
            End Get
            Set
                Me.instructionDateField = value
            End Set
        End Property
        
        Public Property StatusCode() As InsertInstructionStatusCode
            Get
                Return Me.statusCodeField
            End Get
            Set
                Me.statusCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' String rather than Boolean, so whatever text the XML holds is kept as is.
        ''' </summary>
        Public Property ValuationReqd() As String
            Get
                Return Me.valuationReqdField
            End Get
            Set
                Me.valuationReqdField = value
            End Set
        End Property
        
        Public Property MortgageType() As String
            Get
                Return Me.mortgageTypeField
            End Get
            Set
                Me.mortgageTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A value that will not parse as a float makes deserialization fail; no code here guards
        ''' it.
        ''' </summary>
        Public Property MortgageReqd() As Single
            Get
                Return Me.mortgageReqdField
            End Get
            Set
                Me.mortgageReqdField = value
            End Set
        End Property
        
        Public Property PurchasePrice() As Single
            Get
                Return Me.purchasePriceField
            End Get
            Set
                Me.purchasePriceField = value
            End Set
        End Property
        
        Public Property ApproxValue() As Single
            Get
                Return Me.approxValueField
            End Get
            Set
                Me.approxValueField = value
            End Set
        End Property
        
        Public Property FeePaid() As Single
            Get
                Return Me.feePaidField
            End Get
            Set
                Me.feePaidField = value
            End Set
        End Property
        
        Public Property Currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property GroundRent() As Single
            Get
                Return Me.groundRentField
            End Get
            Set
                Me.groundRentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An integer count; no unit or range is enforced here.
        ''' </summary>
        Public Property LeaseHoldTerm() As Integer
            Get
                Return Me.leaseHoldTermField
            End Get
            Set
                Me.leaseHoldTermField = value
            End Set
        End Property
        
        Public Property Tenure() As String
            Get
                Return Me.tenureField
            End Get
            Set
                Me.tenureField = value
            End Set
        End Property
        
        Public Property Packager() As Packager
            Get
                Return Me.packagerField
            End Get
            Set
                Me.packagerField = value
            End Set
        End Property
        
        Public Property PManager() As PManager
            Get
                Return Me.pManagerField
            End Get
            Set
                Me.pManagerField = value
            End Set
        End Property
        
        Public Property Lender() As Lender
            Get
                Return Me.lenderField
            End Get
            Set
                Me.lenderField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Brackets escape the Return keyword. With no XmlElement attribute, the element is named
        ''' Return, while its content type is ReturnSource.
        ''' </summary>
        Public Property [Return]() As ReturnSource
            Get
                Return Me.returnField
            End Get
            Set
                Me.returnField = value
            End Set
        End Property
        
        Public Property Assign() As Assign
            Get
                Return Me.assignField
            End Get
            Set
                Me.assignField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Brackets escape the New keyword, so the XML element is named New and holds a
        ''' NewProperty.
        ''' </summary>
        Public Property [New]() As NewProperty
            Get
                Return Me.newField
            End Get
            Set
                Me.newField = value
            End Set
        End Property
        
        Public Property Borrowers() As Borrowers
            Get
                Return Me.borrowersField
            End Get
            Set
                Me.borrowersField = value
            End Set
        End Property
        
        Public Property EA() As EA
            Get
                Return Me.eaField
            End Get
            Set
                Me.eaField = value
            End Set
        End Property
        
        Public Property Access() As Access
            Get
                Return Me.accessField
            End Get
            Set
                Me.accessField = value
            End Set
        End Property
        
        Public Property EntryNotes() As String
            Get
                Return Me.entryNotesField
            End Get
            Set
                Me.entryNotesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last element of the body; an unset value is left out of the XML because it is
        ''' Nothing.
        ''' </summary>
        Public Property CommentInstruction() As String
            Get
                Return Me.commentInstructionField
            End Get
            Set
                Me.commentInstructionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a firm with a processor. XmlElement attributes map the short property names Firm and
    ''' Processor to PackagerFirm and PackagerProcessor in the XML, so code uses the short names
    ''' while the document keeps the prefixed ones.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class Packager
        
        Private packagerFirmField As PackagerFirm
        
        Private packagerProcessorField As PackagerProcessor
        
        ''' <summary>
        ''' Written as PackagerFirm; renaming the property does not change the XML, but changing
        ''' this attribute does.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PackagerFirm")>  _
        Public Property Firm() As PackagerFirm
            Get
                Return Me.packagerFirmField
            End Get
            Set
                Me.packagerFirmField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as PackagerProcessor.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PackagerProcessor")>  _
        Public Property Processor() As PackagerProcessor
            Get
                Return Me.packagerProcessorField
            End Get
            Set
                Me.packagerProcessorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Firm details. The name here is a plain String, unlike the processor, whose name is a
    ''' structured Name.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class PackagerFirm
        
        Private packagerFirmNameField As String
        
        Private packagerFirmIDField As String
        
        Private packagerFirmContactField As Contact
        
        ''' <summary>
        ''' Mapped to PackagerFirmName.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PackagerFirmName")>  _
        Public Property Name() As String
            Get
                Return Me.packagerFirmNameField
            End Get
            Set
                Me.packagerFirmNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped to PackagerFirmID, kept as text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PackagerFirmID")>  _
        Public Property ID() As String
            Get
                Return Me.packagerFirmIDField
            End Get
            Set
                Me.packagerFirmIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped to PackagerFirmContact, using the shared Contact type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PackagerFirmContact")>  _
        Public Property Contact() As Contact
            Get
                Return Me.packagerFirmContactField
            End Get
            Set
                Me.packagerFirmContactField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Shared contact block used by the firms and processors. Phones and emails are arrays that the
    ''' Add helpers grow one entry at a time, while the fax is a single object that SetFax replaces.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class Contact
        
        ''' <summary>
        ''' Stays Nothing until AddPhone or the Phone setter first gives it a value.
        ''' </summary>
        Private phoneField() As Phone
        
        ''' <summary>
        ''' Holds a single fax; a second SetFax call discards the first.
        ''' </summary>
        Private faxField As Fax
        
        ''' <summary>
        ''' Stays Nothing until AddEmail or the Email setter first gives it a value.
        ''' </summary>
        Private emailField() As String
        
        ''' <summary>
        ''' XmlElement on an array makes each entry a repeated Phone element directly under Contact,
        ''' with no wrapping element, so zero phones produce no Phone elements at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Phone")>  _
        Public Property Phone() As Phone()
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No attribute, so it is written as one Fax element, or left out when Nothing.
        ''' </summary>
        Public Property Fax() As Fax
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each address becomes a separate Email element under Contact, with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Email")>  _
        Public Property Email() As String()
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        ''' <summary>
        ''' Appends one Phone by growing the array by one slot. Each call copies the array, so
        ''' adding n phones costs on the order of n squared element copies.
        ''' </summary>
        Public Sub AddPhone(ByVal PhoneNumber As String, ByVal PhoneType As PhoneType)
            ' On the first call the array is Nothing; ReDim to upper bound 0 creates one slot.
            If (Me.phoneField Is Nothing) Then
                ReDim Me.phoneField(0)
            Else
                ' The upper bound is set to the old length, which adds exactly one slot. For
                ' example, length 2 becomes bounds 0..2 (length 3), and Preserve keeps entries 0
                ' and 1.
                ReDim Preserve Me.phoneField(Me.phoneField.Length)
            End If
            ' The new last slot is always the one just added, so its index is Length - 1.
            Me.phoneField(Me.phoneField.Length - 1) = New Phone
            With Me.phoneField(Me.phoneField.Length - 1)
                .Number = PhoneNumber
                .Type = PhoneType
            End With
        End Sub
        ''' <summary>
        ''' Appends one address with the same grow-by-one scheme as AddPhone. It accepts Nothing or
        ''' duplicates without complaint.
        ''' </summary>
        Public Sub AddEmail(ByVal EmailAddress As String)
            If (Me.emailField Is Nothing) Then
                ' First call: one slot, at index 0.
                ReDim Me.emailField(0)
            Else
                ' Grows by one slot and keeps the existing addresses. Length 1 becomes length 2,
                ' and the new entry goes in index 1.
                ReDim Preserve Me.emailField(Me.emailField.Length)
            End If
            Me.emailField(Me.emailField.Length - 1) = EmailAddress
        End Sub
        ''' <summary>
        ''' Replaces the fax outright instead of adding one, since a Contact holds only a single
        ''' Fax.
        ''' </summary>
        Public Sub SetFax(ByVal Number As String, ByVal FaxType As FaxType)
            ' Goes through the Fax property, so the old Fax object is detached. Any reference kept
            ' to it elsewhere no longer changes this contact.
            Me.Fax = New Fax
            With Me.Fax
                .Number = Number
                .Type = FaxType
            End With
        End Sub
    End Class
    
    ''' <summary>
    ''' One phone entry, holding the number as text and a PhoneType.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class Phone
        
        Private numberField As String
        
        Private typeField As PhoneType
        
        ''' <summary>
        ''' Stored as text, so leading zeros and spacing stay as given.
        ''' </summary>
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        Public Property Type() As PhoneType
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A single fax entry, holding the number as text and a FaxType.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class Fax
        
        Private numberField As String
        
        Private typeField As FaxType
        
        ''' <summary>
        ''' Kept as text, with no format check.
        ''' </summary>
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        Public Property Type() As FaxType
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Processor details: an ID, a structured Name and a Contact, with element names prefixed by
    ''' PackagerProcessor.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class PackagerProcessor
        
        Private packagerProcessorIDField As String
        
        ''' <summary>
        ''' Uses the shared Name type, so the name is written as nested FullName, Title, ForeName,
        ''' MiddleNames and LastName elements.
        ''' </summary>
        Private packagerProcessorNameField As Name
        
        Private packagerProcessorContactField As Contact
        
        <System.Xml.Serialization.XmlElementAttribute("PackagerProcessorID")>  _
        Public Property ID() As String
            Get
                Return Me.packagerProcessorIDField
            End Get
            Set
                Me.packagerProcessorIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped to PackagerProcessorName.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PackagerProcessorName")>  _
        Public Property Name() As Name
            Get
                Return Me.packagerProcessorNameField
            End Get
            Set
                Me.packagerProcessorNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped to PackagerProcessorContact.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PackagerProcessorContact")>  _
        Public Property Contact() As Contact
            Get
                Return Me.packagerProcessorContactField
            End Get
            Set
                Me.packagerProcessorContactField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Structured person name shared by every processor type.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class Name
        
        Private fullNameField As String
        
        Private titleField As String
        
        Private foreNameField As String
        
        Private middleNamesField As String
        
        Private lastNameField As String
        
        ''' <summary>
        ''' Stored beside the separate parts; no code keeps FullName in step with Title, ForeName,
        ''' MiddleNames or LastName.
        ''' </summary>
        Public Property FullName() As String
            Get
                Return Me.fullNameField
            End Get
            Set
                Me.fullNameField = value
            End Set
        End Property
        
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        Public Property ForeName() As String
            Get
                Return Me.foreNameField
            End Get
            Set
                Me.foreNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A single string, so several middle names share one element.
        ''' </summary>
        Public Property MiddleNames() As String
            Get
                Return Me.middleNamesField
            End Get
            Set
                Me.middleNamesField = value
            End Set
        End Property
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same firm and processor pairing as Packager, with element names prefixed by PManager.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class PManager
        
        Private pManagerFirmField As PManagerFirm
        
        Private pManagerProcessorField As PManagerProcessor
        
        ''' <summary>
        ''' Written as PManagerFirm.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PManagerFirm")>  _
        Public Property Firm() As PManagerFirm
            Get
                Return Me.pManagerFirmField
            End Get
            Set
                Me.pManagerFirmField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("PManagerProcessor")>  _
        Public Property Processor() As PManagerProcessor
            Get
                Return Me.pManagerProcessorField
            End Get
            Set
                Me.pManagerProcessorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as PackagerFirm: a text name, a text ID and a Contact.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class PManagerFirm
        
        Private pManagerFirmNameField As String
        
        Private pManagerFirmIDField As String
        
        Private pManagerFirmContactField As Contact
        
        ''' <summary>
        ''' Mapped to PManagerFirmName.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PManagerFirmName")>  _
        Public Property Name() As String
            Get
                Return Me.pManagerFirmNameField
            End Get
            Set
                Me.pManagerFirmNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("PManagerFirmID")>  _
        Public Property ID() As String
            Get
                Return Me.pManagerFirmIDField
            End Get
            Set
                Me.pManagerFirmIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("PManagerFirmContact")>  _
        Public Property Contact() As Contact
            Get
                Return Me.pManagerFirmContactField
            End Get
            Set
                Me.pManagerFirmContactField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as PackagerProcessor, with PManager-prefixed element names.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class PManagerProcessor
        
        Private pManagerProcessorIDField As String
        
        Private pManagerProcessorNameField As Name
        
        Private pManagerProcessorContactField As Contact
        
        <System.Xml.Serialization.XmlElementAttribute("PManagerProcessorID")>  _
        Public Property ID() As String
            Get
                Return Me.pManagerProcessorIDField
            End Get
            Set
                Me.pManagerProcessorIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Structured Name, mapped to PManagerProcessorName.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PManagerProcessorName")>  _
        Public Property Name() As Name
            Get
                Return Me.pManagerProcessorNameField
            End Get
            Set
                Me.pManagerProcessorNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("PManagerProcessorContact")>  _
        Public Property Contact() As Contact
            Get
                Return Me.pManagerProcessorContactField
            End Get
            Set
                Me.pManagerProcessorContactField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Lender pairing of firm and processor; the XML names carry a Lender prefix.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class Lender
        
        Private lenderFirmField As LenderFirm
        
        Private lenderProcessorField As LenderProcessor
        
        ''' <summary>
        ''' Written as LenderFirm.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("LenderFirm")>  _
        Public Property Firm() As LenderFirm
            Get
                Return Me.lenderFirmField
            End Get
            Set
                Me.lenderFirmField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("LenderProcessor")>  _
        Public Property Processor() As LenderProcessor
            Get
                Return Me.lenderProcessorField
            End Get
            Set
                Me.lenderProcessorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Firm details: name and ID as text, plus a Contact.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class LenderFirm
        
        Private lenderFirmNameField As String
        
        Private lenderFirmIDField As String
        
        Private lenderFirmContactField As Contact
        
        ''' <summary>
        ''' Mapped to LenderFirmName.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("LenderFirmName")>  _
        Public Property Name() As String
            Get
                Return Me.lenderFirmNameField
            End Get
            Set
                Me.lenderFirmNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("LenderFirmID")>  _
        Public Property ID() As String
            Get
                Return Me.lenderFirmIDField
            End Get
            Set
                Me.lenderFirmIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("LenderFirmContact")>  _
        Public Property Contact() As Contact
            Get
                Return Me.lenderFirmContactField
            End Get
            Set
                Me.lenderFirmContactField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Processor details: ID, structured Name and Contact, with Lender-prefixed element names.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class LenderProcessor
        
        Private lenderProcessorIDField As String
        
        Private lenderProcessorNameField As Name
        
        Private lenderProcessorContactField As Contact
        
        ''' <summary>
        ''' Mapped to LenderProcessorID.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("LenderProcessorID")>  _
        Public Property ID() As String
            Get
                Return Me.lenderProcessorIDField
            End Get
            Set
                Me.lenderProcessorIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("LenderProcessorName")>  _
        Public Property Name() As Name
            Get
                Return Me.lenderProcessorNameField
            End Get
            Set
                Me.lenderProcessorNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("LenderProcessorContact")>  _
        Public Property Contact() As Contact
            Get
                Return Me.lenderProcessorContactField
            End Get
            Set
                Me.lenderProcessorContactField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Firm and processor pairing for the Return element. The brackets around the name are
    ''' optional, since ReturnSource is not a keyword.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class [ReturnSource]
        
        Private returnFirmField As ReturnFirm
        
        Private returnProcessorField As ReturnProcessor
        
        ''' <summary>
        ''' Written as ReturnFirm.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ReturnFirm")>  _
        Public Property Firm() As ReturnFirm
            Get
                Return Me.returnFirmField
            End Get
            Set
                Me.returnFirmField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("ReturnProcessor")>  _
        Public Property Processor() As ReturnProcessor
            Get
                Return Me.returnProcessorField
            End Get
            Set
                Me.returnProcessorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike the other firm types shown above it, this firm carries an Address instead of a
    ''' Contact.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class ReturnFirm
        
        Private returnFirmNameField As String
        
        Private returnFirmIDField As String
        
        Private returnFirmAddressField As Address
        
        <System.Xml.Serialization.XmlElementAttribute("ReturnFirmName")>  _
        Public Property Name() As String
            Get
                Return Me.returnFirmNameField
            End Get
            Set
                Me.returnFirmNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("ReturnFirmID")>  _
        Public Property ID() As String
            Get
                Return Me.returnFirmIDField
            End Get
            Set
                Me.returnFirmIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped to ReturnFirmAddress, using the shared Address type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ReturnFirmAddress")>  _
        Public Property Address() As Address
            Get
                Return Me.returnFirmAddressField
            End Get
            Set
                Me.returnFirmAddressField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Postal address shared by ReturnFirm and AssignFirm. Every part is optional text, and there
    ''' are no checks.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class Address
        
        Private houseNameField As String
        
        ''' <summary>
        ''' Text rather than a number, so values such as 12A fit.
        ''' </summary>
        Private houseNumberField As String
        
        Private streetField As String
        
        Private districtField As String
        
        Private areaField As String
        
        Private cityField As String
        
        Private countyField As String
        
        Private countryField As String
        
        Private postCodeField As String
        
        Public Property HouseName() As String
            Get
                Return Me.houseNameField
            End Get
            Set
                Me.houseNameField = value
            End Set
        End Property
        
        Public Property HouseNumber() As String
            Get
                Return Me.houseNumberField
            End Get
            Set
                Me.houseNumberField = value
            End Set
        End Property
        
        Public Property Street() As String
            Get
                Return Me.streetField
            End Get
            Set
                Me.streetField = value
            End Set
        End Property
        
        Public Property District() As String
            Get
                Return Me.districtField
            End Get
            Set
                Me.districtField = value
            End Set
        End Property
        
        Public Property Area() As String
            Get
                Return Me.areaField
            End Get
            Set
                Me.areaField = value
            End Set
        End Property
        
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property County() As String
            Get
                Return Me.countyField
            End Get
            Set
                Me.countyField = value
            End Set
        End Property
        
        Public Property Country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as text, so spacing and leading zeros stay as given.
        ''' </summary>
        Public Property PostCode() As String
            Get
                Return Me.postCodeField
            End Get
            Set
                Me.postCodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike the other processor types, this one has no ID, only a Name and a Contact.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class ReturnProcessor
        
        Private returnProcessorNameField As Name
        
        Private returnProcessorContactField As Contact
        
        ''' <summary>
        ''' Mapped to ReturnProcessorName.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ReturnProcessorName")>  _
        Public Property Name() As Name
            Get
                Return Me.returnProcessorNameField
            End Get
            Set
                Me.returnProcessorNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped to ReturnProcessorContact.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ReturnProcessorContact")>  _
        Public Property Contact() As Contact
            Get
                Return Me.returnProcessorContactField
            End Get
            Set
                Me.returnProcessorContactField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Firm and processor pairing for assignment, with Assign-prefixed element names.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class Assign
        
        Private assignFirmField As AssignFirm
        
        Private assignProcessorField As AssignProcessor
        
        ''' <summary>
        ''' Written as AssignFirm.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("AssignFirm")>  _
        Public Property Firm() As AssignFirm
            Get
                Return Me.assignFirmField
            End Get
            Set
                Me.assignFirmField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("AssignProcessor")>  _
        Public Property Processor() As AssignProcessor
            Get
                Return Me.assignProcessorField
            End Get
            Set
                Me.assignProcessorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Like ReturnFirm, it holds an Address rather than a Contact.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class AssignFirm
        
        Private assignFirmNameField As String
        
        Private assignFirmIDField As String
        
        Private assignFirmAddressField As Address
        
        ''' <summary>
        ''' Mapped to AssignFirmName.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("AssignFirmName")>  _
        Public Property Name() As String
            Get
                Return Me.assignFirmNameField
            End Get
            Set
                Me.assignFirmNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped to AssignFirmID, kept as text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("AssignFirmID")>  _
        Public Property ID() As String
            Get
                Return Me.assignFirmIDField
            End Get
            Set
                Me.assignFirmIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped to AssignFirmAddress. It stays Nothing and is left out of the XML until set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("AssignFirmAddress")>  _
        Public Property Address() As Address
            Get
                Return Me.assignFirmAddressField
            End Get
            Set
                Me.assignFirmAddressField = value
            End Set
        End Property
    End Class
    
End Namespace
