' Defines the estate agent record for XML exchange. A base type stores the agent's name, an
' mbEstateAgentAddress, an mbEstateAgentContact and Nullable ids for the address and contact, and
' mbEstateAgent inherits it unchanged. Properties only store and return fields. Each id is written
' only when its Specified flag is True, while a Nothing name, address or contact is written as a
' nil element.
Namespace MBIntegration
''' <summary>
''' Registering mbEstateAgent lets a member typed as this base be serialized and read back as the
''' subclass, with xsi:type naming it.
''' </summary>
<System.Serializable(), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEstateAgent)), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbThirdPartyOfmbEstateAgentAddressmbEstateAgentContactKdkCzYvq
    Inherits mbDataEntity

    Private addressField As mbEstateAgentAddress

    ''' <summary>
    ''' The id is written only while AddressId_ReadOnlySpecified is True. A True flag with Nothing
    ''' produces a nil element instead of a number.
    ''' </summary>
    Private addressId_ReadOnlyField As System.Nullable(Of Integer)

    Private addressId_ReadOnlyFieldSpecified As Boolean

    ''' <summary>
    ''' The nested contact's own fields are written inside the Contact element. Nothing here ties
    ''' that object to ContactId_ReadOnly.
    ''' </summary>
    Private contactField As mbEstateAgentContact

    Private contactId_ReadOnlyField As System.Nullable(Of Integer)

    Private contactId_ReadOnlyFieldSpecified As Boolean

    Private nameField As String

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Address() As mbEstateAgentAddress
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As mbEstateAgentAddress)
            Me.addressField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property AddressId_ReadOnly() As System.Nullable(Of Integer)
        Get
            Return Me.addressId_ReadOnlyField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.addressId_ReadOnlyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AddressId_ReadOnlySpecified() As Boolean
        Get
            Return Me.addressId_ReadOnlyFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.addressId_ReadOnlyFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Contact() As mbEstateAgentContact
        Get
            Return Me.contactField
        End Get
        Set(ByVal value As mbEstateAgentContact)
            Me.contactField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ContactId_ReadOnly() As System.Nullable(Of Integer)
        Get
            Return Me.contactId_ReadOnlyField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.contactId_ReadOnlyField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer sets this True when a ContactId_ReadOnly element is read, so False after
    ''' deserializing means the element was absent.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ContactId_ReadOnlySpecified() As Boolean
        Get
            Return Me.contactId_ReadOnlyFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.contactId_ReadOnlyFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

End Class

''' <summary>
''' Declares no members, so all of its data and XML shape come from the base type.
''' </summary>
<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbEstateAgent
    Inherits mbThirdPartyOfmbEstateAgentAddressmbEstateAgentContactKdkCzYvq

End Class
End Namespace
