' Defines the landlord record for XML exchange. A base type holds a name, an mbLandlordAddress, an
' mbLandLordContact and Nullable ids for the address and contact, and mbLandlord inherits it as
' is. Properties simply store and return fields, so output depends on the XmlSerializer attributes
' and on the Specified flags paired with the ids.
Namespace MBIntegration
''' <summary>
''' Registering mbLandlord on the base lets members typed as the base hold a landlord and round-trip
''' it with xsi:type.
''' </summary>
<System.Serializable(), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mbLandlord)), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbThirdPartyOfmbLandlordAddressmbLandLordContactKdkCzYvq
    Inherits mbDataEntity

    Private addressField As mbLandlordAddress

    ''' <summary>
    ''' Omitted from the XML while AddressId_ReadOnlySpecified is False. With the flag True, Nothing
    ''' is written as nil and a number as its value.
    ''' </summary>
    Private addressId_ReadOnlyField As System.Nullable(Of Integer)

    Private addressId_ReadOnlyFieldSpecified As Boolean

    ''' <summary>
    ''' The nested contact object is written inside the Contact element. Its data is not checked
    ''' against ContactId_ReadOnly.
    ''' </summary>
    Private contactField As mbLandLordContact

    Private contactId_ReadOnlyField As System.Nullable(Of Integer)

    Private contactId_ReadOnlyFieldSpecified As Boolean

    Private nameField As String

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Address() As mbLandlordAddress
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As mbLandlordAddress)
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

    ''' <summary>
    ''' XmlIgnore hides the flag from the XML. XmlSerializer uses it to decide whether to write
    ''' AddressId_ReadOnly and sets it when reading that element.
    ''' </summary>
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
    Public Property Contact() As mbLandLordContact
        Get
            Return Me.contactField
        End Get
        Set(ByVal value As mbLandLordContact)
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
    ''' A string with no flag: Nothing is sent as a nil element.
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
''' Adds no members, so its fields and XML layout are those of the base.
''' </summary>
<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbLandlord
    Inherits mbThirdPartyOfmbLandlordAddressmbLandLordContactKdkCzYvq

End Class
End Namespace
