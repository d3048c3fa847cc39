' Defines the employer records exchanged as XML. A shared base type holds a name, an address, a
' contact and integer ids for the address and contact, and mbEmployer derives from it without
' adding anything. mbPreviousEmployer and mbCurrentEmployer extend mbEmployer with dates: both a
' start and an end date, or only a start date. Every property just stores and returns its field,
' so what gets sent depends on the XmlSerializer attributes and on the Specified flags. A value is
' written only when its flag is also set True.
Namespace MBIntegration
''' <summary>
''' XmlInclude registers the subclasses, so a member typed as this base can be written with an
''' xsi:type naming the real subclass and read back as that subclass. XmlSerializer rejects a
''' derived type that is not registered for a member typed as the base.
''' </summary>
<System.Serializable(), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mbCurrentEmployer)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mbPreviousEmployer)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEmployer)), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbThirdPartyOfmbEmployerAddressmbEmployerContactKdkCzYvq
    Inherits mbDataEntity

    Private addressField As mbEmployerAddress

    ''' <summary>
    ''' The Nullable id and its Specified flag give three states in the XML. A False flag leaves the
    ''' element out, a True flag with Nothing writes a nil element, and a True flag with a value
    ''' writes the number.
    ''' </summary>
    Private addressId_ReadOnlyField As System.Nullable(Of Integer)

    Private addressId_ReadOnlyFieldSpecified As Boolean

    Private contactField As mbEmployerContact

    Private contactId_ReadOnlyField As System.Nullable(Of Integer)

    Private contactId_ReadOnlyFieldSpecified As Boolean

    Private nameField As String

    ''' <summary>
    ''' IsNullable makes a Nothing address appear as a nil element instead of being dropped, so the
    ''' receiver can tell an explicitly empty address from an absent one.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Address() As mbEmployerAddress
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As mbEmployerAddress)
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
    ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer reads it by name to decide
    ''' whether AddressId_ReadOnly is written, and sets it True when that element is present in
    ''' incoming XML.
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
    Public Property Contact() As mbEmployerContact
        Get
            Return Me.contactField
        End Get
        Set(ByVal value As mbEmployerContact)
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
    ''' Assigning an id without setting this flag keeps the id out of the output. For example,
    ''' ContactId_ReadOnly = 42 with the flag still False writes no ContactId_ReadOnly element.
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
    ''' Name has no Specified flag, so IsNullable alone governs it: Nothing gives a nil element and
    ''' an empty string gives an empty element.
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
''' Adds no members. Its own XmlInclude list lets a member typed as mbEmployer carry either dated
''' subclass.
''' </summary>
<System.Serializable(), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mbCurrentEmployer)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mbPreviousEmployer)), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbEmployer
    Inherits mbThirdPartyOfmbEmployerAddressmbEmployerContactKdkCzYvq

End Class

<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbPreviousEmployer
    Inherits mbEmployer

    ''' <summary>
    ''' Each date has its own Specified flag, so the end date and start date can each be sent, sent
    ''' as nil or omitted independently.
    ''' </summary>
    Private endDateField As System.Nullable(Of Date)

    Private endDateFieldSpecified As Boolean

    Private startDateField As System.Nullable(Of Date)

    Private startDateFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property EndDate() As System.Nullable(Of Date)
        Get
            Return Me.endDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.endDateField = value
        End Set
    End Property

    ''' <summary>
    ''' Set this True together with EndDate, or the end date is not written. After reading XML, it
    ''' shows whether the source contained an EndDate element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EndDateSpecified() As Boolean
        Get
            Return Me.endDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.endDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property StartDate() As System.Nullable(Of Date)
        Get
            Return Me.startDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.startDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property StartDateSpecified() As Boolean
        Get
            Return Me.startDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.startDateFieldSpecified = value
        End Set
    End Property

End Class

''' <summary>
''' Carries only a start date, under the same Specified rule. Having no EndDate member, it cannot
''' express an end date.
''' </summary>
<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbCurrentEmployer
    Inherits mbEmployer

    Private startDateField As System.Nullable(Of Date)

    Private startDateFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property StartDate() As System.Nullable(Of Date)
        Get
            Return Me.startDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.startDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property StartDateSpecified() As Boolean
        Get
            Return Me.startDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.startDateFieldSpecified = value
        End Set
    End Property

End Class
End Namespace
