''' <summary>
''' Serializable record of an advisor's name, company, contact details, address lines, postcode and
''' AdvisorID, annotated with a description and the PropertyGridConverter type converter. Each
''' property simply reads or writes its backing field, with no validation, trimming or defaults.
''' </summary>
<Serializable()> _
<System.ComponentModel.Description("Advisor Information")> _
<System.ComponentModel.TypeConverter(GetType(PropertyGridConverter))> _
    Public Class Advisor

    ''' <summary>
    ''' No field has an initializer, so every property returns Nothing until assigned, unlike
    ''' Address, whose address lines start as empty strings; callers should allow for Nothing before
    ''' calling string methods on these values.
    ''' </summary>
    Private _FirstName As String
    Private _LastName As String
    Private _CompanyName As String
    Private _EmailAddress As String
    ''' <summary>
    ''' The AddressLine1 to AddressLine4 properties map onto these four fields in order.
    ''' </summary>
    Private _line1 As String
    Private _line2 As String
    Private _line3 As String
    Private _line4 As String
    Private _postCode As String
    ''' <summary>
    ''' AdvisorID is kept as a string, so leading zeros or letters are stored exactly as given.
    ''' </summary>
    Private _AdvisorID As String
    ''' <summary>
    ''' WorkTel is stored as free text with no format check.
    ''' </summary>
    Private _WorkTel As String
    Public Property AddressLine1() As String
        Get
            Return _line1
        End Get
        Set(ByVal value As String)
            _line1 = value
        End Set
    End Property
    Public Property AddressLine2() As String
        Get
            Return _line2
        End Get
        Set(ByVal value As String)
            _line2 = value
        End Set
    End Property
    Public Property AddressLine3() As String
        Get
            Return _line3
        End Get
        Set(ByVal value As String)
            _line3 = value
        End Set
    End Property
    Public Property AddressLine4() As String
        Get
            Return _line4
        End Get
        Set(ByVal value As String)
            _line4 = value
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
    Public Property FirstName() As String
        Get
            Return _FirstName
        End Get
        Set(ByVal value As String)
            _FirstName = value
        End Set
    End Property
    Public Property LastName() As String
        Get
            Return _LastName
        End Get
        Set(ByVal value As String)
            _LastName = value
        End Set
    End Property
    Public Property CompanyName() As String
        Get
            Return _CompanyName
        End Get
        Set(ByVal value As String)
            _CompanyName = value
        End Set
    End Property
    Public Property EmailAddress() As String
        Get
            Return _EmailAddress
        End Get
        Set(ByVal value As String)
            _EmailAddress = value
        End Set
    End Property
    Public Property AdvisorID() As String
        Get
            Return _AdvisorID
        End Get
        Set(ByVal value As String)
            _AdvisorID = value
        End Set
    End Property
    Public Property WorkTel() As String
        Get
            Return _WorkTel
        End Get
        Set(ByVal value As String)
            _WorkTel = value
        End Set
    End Property
End Class
