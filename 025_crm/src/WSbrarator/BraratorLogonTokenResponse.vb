Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel

Namespace WSbrarator
'''<remarks/>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://brarator.co.uk/webservices/"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class BraratorLogonTokenResponse
Inherits BraratorResponse

    ''' <summary>
    ''' Response to the logon-token calls. It adds LogonResult and LogonToken to the common
    ''' BraratorResponse fields. The property names must match the service's elements for
    ''' XmlSerializer to fill them.
    ''' </summary>
    Private logonResultField As String

    Private logonTokenField As String

    '''<remarks/>
    Public Property LogonResult() As String
        Get
            Return Me.logonResultField
        End Get
        Set
            Me.logonResultField = value
        End Set
    End Property

    '''<remarks/>
    Public Property LogonToken() As String
        Get
            Return Me.logonTokenField
        End Get
        Set
            Me.logonTokenField = value
        End Set
    End Property
End Class

End Namespace
