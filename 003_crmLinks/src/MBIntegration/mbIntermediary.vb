' Defines the intermediary record for XML exchange. A base type stores a name, an
' mbIntermediaryAddress, an mbIntermediaryContact and Nullable ids for the address and contact,
' and mbIntermediary derives from it without additions. Every property is a direct field accessor,
' so the serialization attributes and the Specified flags alone decide what appears in the XML.
Imports crmLinks.MBIntegration
Namespace MBIntegration
''' <summary>
''' XmlInclude lets a member typed as this base carry an mbIntermediary, written with an xsi:type
''' and restored as that subclass.
''' </summary>
<System.Serializable(), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mbIntermediary)), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbThirdPartyOfmbIntermediaryAddressmbIntermediaryContactKdkCzYvq
    Inherits mbDataEntity

    Private addressField As mbIntermediaryAddress

    ''' <summary>
    ''' The flag, not the value, controls output. For example, AddressId_ReadOnly = 7 writes 7 only
    ''' with the flag True; with the flag False nothing is written, even though the property still
    ''' returns 7.
    ''' </summary>
    Private addressId_ReadOnlyField As System.Nullable(Of Integer)

    Private addressId_ReadOnlyFieldSpecified As Boolean

    Private contactField As mbIntermediaryContact

    Private contactId_ReadOnlyField As System.Nullable(Of Integer)

    Private contactId_ReadOnlyFieldSpecified As Boolean

    Private nameField As String

    ''' <summary>
    ''' A Nothing address becomes a nil Address element, which the receiver sees differently from an
    ''' omitted one.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Address() As mbIntermediaryAddress
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As mbIntermediaryAddress)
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
    Public Property Contact() As mbIntermediaryContact
        Get
            Return Me.contactField
        End Get
        Set(ByVal value As mbIntermediaryContact)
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
    ''' Must be set True alongside ContactId_ReadOnly for the id to be sent. It is also set True by
    ''' XmlSerializer when the element arrives.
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

    ''' <summary>
    ''' Has no Specified flag: Nothing writes a nil element and an empty string writes an empty
    ''' element.
    ''' </summary>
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
''' Declares no members and relies on the base for every field.
''' </summary>
<System.Serializable(), _
  System.Diagnostics.DebuggerStepThrough(), _
  System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
  System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
  System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbIntermediary
    Inherits mbThirdPartyOfmbIntermediaryAddressmbIntermediaryContactKdkCzYvq

End Class
End Namespace
