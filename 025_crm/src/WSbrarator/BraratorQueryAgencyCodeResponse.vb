Option Explicit On

Namespace WSbrarator
'''<remarks/>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053")> _
Public Class BraratorQueryAgencyCodeResponse
Inherits BraratorResponse

    ''' <summary>
    ''' This class inherits BraratorResponse and is listed in its XmlInclude. RecordExists reports
    ''' whether a record was found. The two code strings stay Nothing when the response omits them.
    ''' </summary>
    Private recordExistsField As Boolean

    Private indemnityCodeField As String

    Private nonIndemnityCodeField As String

    '''<remarks/>
    Public Property RecordExists() As Boolean
        Get
            Return Me.recordExistsField
        End Get
        Set
            Me.recordExistsField = value
        End Set
    End Property

    '''<remarks/>
    Public Property IndemnityCode() As String
        Get
            Return Me.indemnityCodeField
        End Get
        Set
            Me.indemnityCodeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NonIndemnityCode() As String
        Get
            Return Me.nonIndemnityCodeField
        End Get
        Set
            Me.nonIndemnityCodeField = value
        End Set
    End Property
End Class

End Namespace
