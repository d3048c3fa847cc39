''' <summary>
''' Serializable data holder for a property's address and descriptive details: the four address
''' lines, postcode, bedroom count, construction year, property type and tenure. The attributes
''' attach a description and the PropertyGridConverter type converter for display. Every property is
''' a plain get/set over its field with no validation or conversion, so callers must check values
''' themselves.
''' </summary>
<Serializable()> _
<System.ComponentModel.Description("Address information")> _
<System.ComponentModel.TypeConverter(GetType(PropertyGridConverter))> _
Public Class Address
    ''' <summary>
    ''' The four lines and PropertyType start as empty strings, so reading them on a new instance
    ''' never yields Nothing; PostCode has no initializer and starts as Nothing.
    ''' </summary>
    Private _line1 As String = String.Empty
    Private _line2 As String = String.Empty
    Private _line3 As String = String.Empty
    Private _line4 As String = String.Empty
    Private _postCode As String
    ''' <summary>
    ''' The integer fields stay 0 until set, so 0 cannot be told apart from an unset count or year.
    ''' </summary>
    Private _numberBedrooms As Integer
    Private _constructionYear As Integer
    Private _propertyType As String = String.Empty
    ''' <summary>
    ''' Holds the zero value of eTenure until assigned.
    ''' </summary>
    Private _Tenure As eTenure
    Public Property Tenure() As eTenure
        Get
            Return _Tenure
        End Get
        Set(ByVal value As eTenure)
            _Tenure = value
        End Set
    End Property

    Public Property ConstructionYear() As Integer
        Get
            Return _constructionYear
        End Get
        Set(ByVal value As Integer)
            _constructionYear = value
        End Set
    End Property

    Public Property Line1() As String
        Get
            Return _line1
        End Get
        Set(ByVal value As String)
            _line1 = value
        End Set
    End Property
    Public Property Line2() As String
        Get
            Return _line2
        End Get
        Set(ByVal value As String)
            _line2 = value
        End Set
    End Property
    Public Property Line3() As String
        Get
            Return _line3
        End Get
        Set(ByVal value As String)
            _line3 = value
        End Set
    End Property
    Public Property Line4() As String
        Get
            Return _line4
        End Get
        Set(ByVal value As String)
            _line4 = value
        End Set
    End Property
    Public Property NumberBedrooms() As Integer
        Get
            Return _numberBedrooms
        End Get
        Set(ByVal value As Integer)
            _numberBedrooms = value
        End Set
    End Property

    Public Property PropertyType() As String
        Get
            Return _propertyType
        End Get
        Set(ByVal value As String)
            _propertyType = value
        End Set
    End Property
    Public Property PostCode() As String
        Get
            Return _postCode
        End Get
        Set(ByVal value As String)
            _postCode = value
        End Set
    End Property
End Class
