' Holds the reply to an add-user request as a plain serializable type that XmlSerializer fills
' from elements in the service's XML namespace, matching each element to a public property by
' name. Each property only reads or writes its private backing field, so the object carries no
' rules of its own and every check on the reply is left to the caller.
Option Explicit On

Namespace WSbrarator
'''<remarks/>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class BraratorAddUserResponse

    ''' <summary>
    ''' This class does not inherit BraratorResponse. It repeats the common fields, so it cannot be
    ''' passed where a BraratorResponse is expected.
    ''' </summary>
    Private logonTokenAcceptedField As Boolean

    ''' <summary>
    ''' Booleans default to False, so a reply that leaves out Success or LogonTokenAccepted reads as
    ''' a failure.
    ''' </summary>
    Private successField As Boolean

    Private notesField As String

    Private exceptionMessageField As String

    ''' <summary>
    ''' Password is the only field beyond the common ones; unlike the subagency and vendor replies
    ''' there is no BraratorNumber, and it stays Nothing if the reply omits it.
    ''' </summary>
    Private passwordField As String

    '''<remarks/>
    Public Property LogonTokenAccepted() As Boolean
        Get
            Return Me.logonTokenAcceptedField
        End Get
        Set
            Me.logonTokenAcceptedField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Success() As Boolean
        Get
            Return Me.successField
        End Get
        Set
            Me.successField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Notes() As String
        Get
            Return Me.notesField
        End Get
        Set
            Me.notesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ExceptionMessage() As String
        Get
            Return Me.exceptionMessageField
        End Get
        Set
            Me.exceptionMessageField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Password() As String
        Get
            Return Me.passwordField
        End Get
        Set
            Me.passwordField = value
        End Set
    End Property
End Class

End Namespace
