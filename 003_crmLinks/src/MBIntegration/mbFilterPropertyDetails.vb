' Gathers property-related criteria: flat and house sub-filters, a house-or-flat choice, the
' remaining leasehold term, the bedroom count, and residency and tenure as single-value filters.
' Flats, Houses, Residency and Tenure are references, written as nil elements when Nothing. The
' two enum members and the Integer member are written only when their Specified twins are True.
' XmlSerializer reads those twins but never writes them out.
Option Strict Off
Option Explicit On

Namespace MBIntegration
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
Public Class mbFilterPropertyDetails
    
    Private flatsField As mbFilterFlats
    
    ''' <summary>
    ''' An enum field starts at its zero value. Without HouseFlatSpecified, an unset choice could
    ''' not be told apart from a deliberate choice equal to that zero value.
    ''' </summary>
    Private houseFlatField As mbEnum_PropertyType
    
    Private houseFlatFieldSpecified As Boolean
    
    Private housesField As mbFilterHouses
    
    ''' <summary>
    ''' Integer defaults to 0. For example, a caller sending a remaining term of 0 must still set
    ''' LeaseholdTermRemainingSpecified to True, or no element is written. No range check is
    ''' applied, so negative values pass unchanged.
    ''' </summary>
    Private leaseholdTermRemainingField As Integer
    
    Private leaseholdTermRemainingFieldSpecified As Boolean
    
    ''' <summary>
    ''' This follows the same zero-value rule as HouseFlat, with NumberOfBedroomsSpecified deciding
    ''' whether the choice is sent.
    ''' </summary>
    Private numberOfBedroomsField As mbEnum_PropertyBedroom
    
    Private numberOfBedroomsFieldSpecified As Boolean
    
    ''' <summary>
    ''' Residency and Tenure reuse the single-value filter type. Each carries one name, one
    ''' description and one id, and that id has its own Specified flag inside.
    ''' </summary>
    Private residencyField As mbDynamicFilter
    
    Private tenureField As mbDynamicFilter
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Flats() As mbFilterFlats
        Get
            Return Me.flatsField
        End Get
        Set(ByVal value As mbFilterFlats)
            Me.flatsField = value
        End Set
    End Property
    
    Public Property HouseFlat() As mbEnum_PropertyType
        Get
            Return Me.houseFlatField
        End Get
        Set(ByVal value As mbEnum_PropertyType)
            Me.houseFlatField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property HouseFlatSpecified() As Boolean
        Get
            Return Me.houseFlatFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.houseFlatFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Houses() As mbFilterHouses
        Get
            Return Me.housesField
        End Get
        Set(ByVal value As mbFilterHouses)
            Me.housesField = value
        End Set
    End Property
    
    Public Property LeaseholdTermRemaining() As Integer
        Get
            Return Me.leaseholdTermRemainingField
        End Get
        Set(ByVal value As Integer)
            Me.leaseholdTermRemainingField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is set True by XmlSerializer when the input contains LeaseholdTermRemaining. It has to
    ''' be set manually on outgoing objects.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property LeaseholdTermRemainingSpecified() As Boolean
        Get
            Return Me.leaseholdTermRemainingFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.leaseholdTermRemainingFieldSpecified = value
        End Set
    End Property
    
    Public Property NumberOfBedrooms() As mbEnum_PropertyBedroom
        Get
            Return Me.numberOfBedroomsField
        End Get
        Set(ByVal value As mbEnum_PropertyBedroom)
            Me.numberOfBedroomsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property NumberOfBedroomsSpecified() As Boolean
        Get
            Return Me.numberOfBedroomsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.numberOfBedroomsFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Residency() As mbDynamicFilter
        Get
            Return Me.residencyField
        End Get
        Set(ByVal value As mbDynamicFilter)
            Me.residencyField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Tenure() As mbDynamicFilter
        Get
            Return Me.tenureField
        End Get
        Set(ByVal value As mbDynamicFilter)
            Me.tenureField = value
        End Set
    End Property
End Class
End Namespace
