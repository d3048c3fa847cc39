' Holds a session record exchanged as XML: an activation URL, a session id and a signature as
' strings, plus the session's status and target application as enums. XmlSerializer writes each
' public property as an element. The two enum members are written by member name and only when
' their ...Specified flag is True.
Namespace MBIntegration

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Integration")>  _
Public Class mbPublicSession
    Inherits Object

    Private activationurlField As String

    ''' <summary>
    ''' Sessionid and Sessionsignature are separate strings, and nothing here checks one against the
    ''' other.
    ''' </summary>
    Private sessionidField As String

    Private sessionsignatureField As String

    ''' <summary>
    ''' Sessionstatus defaults to invalid (0) and Targetapplication to frodo (0). A message lacking
    ''' either element leaves that default with the flag False, so the flag, not the value, shows
    ''' whether one was sent.
    ''' </summary>
    Private sessionstatusField As mbSessionStatus

    Private sessionstatusFieldSpecified As Boolean

    Private targetapplicationField As mbIntegrationTarget

    Private targetapplicationFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Activationurl() As String
        Get
            Return Me.activationurlField
        End Get
        Set(ByVal value As String)
            Me.activationurlField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Sessionid() As String
        Get
            Return Me.sessionidField
        End Get
        Set(ByVal value As String)
            Me.sessionidField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Sessionsignature() As String
        Get
            Return Me.sessionsignatureField
        End Get
        Set(ByVal value As String)
            Me.sessionsignatureField = value
        End Set
    End Property

    Public Property Sessionstatus() As mbSessionStatus
        Get
            Return Me.sessionstatusField
        End Get
        Set(ByVal value As mbSessionStatus)
            Me.sessionstatusField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property SessionstatusSpecified() As Boolean
        Get
            Return Me.sessionstatusFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.sessionstatusFieldSpecified = value
        End Set
    End Property

    Public Property Targetapplication() As mbIntegrationTarget
        Get
            Return Me.targetapplicationField
        End Get
        Set(ByVal value As mbIntegrationTarget)
            Me.targetapplicationField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TargetapplicationSpecified() As Boolean
        Get
            Return Me.targetapplicationFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.targetapplicationFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
