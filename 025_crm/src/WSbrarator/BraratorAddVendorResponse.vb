Option Explicit On

Namespace WSbrarator
'''<remarks/>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class BraratorAddVendorResponse

    ''' <summary>
    ''' This class does not inherit BraratorResponse. It repeats the common fields, so it cannot be
    ''' passed where a BraratorResponse is expected.
    ''' </summary>
    Private logonTokenAcceptedField As Boolean

    Private successField As Boolean

    Private notesField As String

    Private exceptionMessageField As String

    ''' <summary>
    ''' BraratorNumber and Password are the only fields beyond the common ones. They stay Nothing if
    ''' the response omits them.
    ''' </summary>
    Private braratorNumberField As String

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
    Public Property BraratorNumber() As String
        Get
            Return Me.braratorNumberField
        End Get
        Set
            Me.braratorNumberField = value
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
