Option Explicit On

Namespace WSbrarator
'''<remarks/>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(BraratorQueryAgencyCodeResponse)), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(BraratorLogonTokenResponse))> _
Public Class BraratorResponse

    ''' <summary>
    ''' Common response fields for the service. XmlInclude names the derived types so XmlSerializer
    ''' can read them where a BraratorResponse is declared. A new derived type needs its own entry.
    ''' </summary>
    Private logonTokenAcceptedField As Boolean

    ''' <summary>
    ''' Success is separate from LogonTokenAccepted. Both can be read independently from each
    ''' response.
    ''' </summary>
    Private successField As Boolean

    Private notesField As String

    Private exceptionMessageField As String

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
End Class

End Namespace
