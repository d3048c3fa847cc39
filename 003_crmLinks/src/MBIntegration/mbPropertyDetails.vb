' Holds a property's details for XML exchange: an mbPropertyAddress with its Nullable id, a
' regional law enum, a survey type enum and the year of construction. Fields are only stored and
' returned. Each value-type member has an XmlIgnore Specified flag that decides whether its
' element is written, so enum and year values left at their defaults are not sent unless the flag
' is set.
Namespace MBIntegration
<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbPropertyDetails
    Inherits mbDataEntity

    Private addressField As mbPropertyAddress

    ''' <summary>
    ''' The Nullable id with its flag gives three states: omitted when the flag is False, nil when
    ''' True with Nothing, and the number otherwise.
    ''' </summary>
    Private addressId_ReadOnlyField As System.Nullable(Of Integer)

    Private addressId_ReadOnlyFieldSpecified As Boolean

    ''' <summary>
    ''' An enum starts at its zero member. Keeping RegionalLawSpecified False stops that default
    ''' from being sent as if it had been chosen.
    ''' </summary>
    Private regionalLawField As mbEnum_RegionalLaw

    Private regionalLawFieldSpecified As Boolean

    Private surveyTypeField As mbEnum_PropertySurveyType

    Private surveyTypeFieldSpecified As Boolean

    ''' <summary>
    ''' A plain Integer with no range check. For example, YearOfConstruction = 1930 with the flag
    ''' True writes 1930, while an unset property reads 0 with the flag False.
    ''' </summary>
    Private yearOfConstructionField As Integer

    Private yearOfConstructionFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Address() As mbPropertyAddress
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As mbPropertyAddress)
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

    ''' <summary>
    ''' Has no IsNullable and is not Nullable, so there is no nil form. The element is either
    ''' written with the enum member's name or left out.
    ''' </summary>
    Public Property RegionalLaw() As mbEnum_RegionalLaw
        Get
            Return Me.regionalLawField
        End Get
        Set(ByVal value As mbEnum_RegionalLaw)
            Me.regionalLawField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RegionalLawSpecified() As Boolean
        Get
            Return Me.regionalLawFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.regionalLawFieldSpecified = value
        End Set
    End Property

    Public Property SurveyType() As mbEnum_PropertySurveyType
        Get
            Return Me.surveyTypeField
        End Get
        Set(ByVal value As mbEnum_PropertySurveyType)
            Me.surveyTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SurveyTypeSpecified() As Boolean
        Get
            Return Me.surveyTypeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.surveyTypeFieldSpecified = value
        End Set
    End Property

    Public Property YearOfConstruction() As Integer
        Get
            Return Me.yearOfConstructionField
        End Get
        Set(ByVal value As Integer)
            Me.yearOfConstructionField = value
        End Set
    End Property

    ''' <summary>
    ''' Set True with YearOfConstruction for the year to be written. XmlSerializer sets it True when
    ''' incoming XML contains the element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property YearOfConstructionSpecified() As Boolean
        Get
            Return Me.yearOfConstructionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.yearOfConstructionFieldSpecified = value
        End Set
    End Property

End Class
End Namespace
