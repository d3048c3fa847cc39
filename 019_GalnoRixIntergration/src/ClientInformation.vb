''' <summary>
''' The request sent to an integration: Iintegration.Start receives it, and SerializeBase saves it
''' as XML for the diagnostics screens and for plug-ins that pass it on as a file. Every section
''' starts as an empty instance, so callers can fill fields straight away.
''' </summary>
<Serializable()> Public Class ClientInformation
    Inherits SerializeBase

    ''' <summary>
    ''' The applicants, first applicant first.
    ''' </summary>
    Public Property Clients As New List(Of Client)
    Public Property Mortgage As New ClientInformationMortgage
    Public Property InsuranceRequest As New InsuranceRequest
    Public Property ApplicationData As New ApplicationData
    Public Property CardPayment As New CardPayment
    Public Property Advisor As New Advisor
    Public Property IntegrationType As eIntegrationType
    ''' <summary>
    ''' Apply (2) starts the integration without importing what it returns.
    ''' </summary>
    Public Property mode As Mode
    Public Property ClientRef As String
    Public Property Category As String
    Public Property SiteRef As String
    Public Property UserName As String
    Public Property Password As String
    Public Property TestMode As Boolean
    ''' <summary>
    ''' The system setting named by the integration's CompanyDataIdentifier.
    ''' </summary>
    Public Property CompanyData As String

End Class

''' <summary>
''' One applicant.
''' </summary>
<Serializable(), ComponentModel.TypeConverter(GetType(PropertyGridConverter))> Public Class Client

    Public Property Title As String
    Public Property Forenames As String
    Public Property Surname As String
    Public Property Sex As String
    ''' <summary>
    ''' Date.MinValue when the birth date is not known.
    ''' </summary>
    Public Property Date_of_birth As Date
    Public Property IsSmoker As Boolean
    Public Property Tax_rate As Integer
    Public Property Salary As Decimal
    Public Property OccupationCode As String
    Public Property OccupationClass As String
    Public Property CurrentAddress As New Address
    Public Property EmailAddress As String
    Public Property HomeTel As String
    Public Property MobileTel As String
    Public Property WorkTel As String

End Class

''' <summary>
''' The mortgage and the property it is secured on.
''' </summary>
<Serializable(), ComponentModel.TypeConverter(GetType(PropertyGridConverter))> Public Class ClientInformationMortgage

    Public Property PropertyAddress As New MortgageAddress
    Public Property MortgageLender As String
    Public Property MonthlyPayment As Decimal
    Public Property LoanAmount As Decimal
    Public Property HousePrice As Decimal
    Public Property CoverPeriodTerm As New MonthsYears
    Public Property QuoteType As eQuoteType
    Public Property Holder As eClientInfoHolderInfo

    ''' <summary>
    ''' The term in whole years: for example 20 years and 18 months give 21.
    ''' </summary>
    Public ReadOnly Property SumCoverPeriodTermToYears As Integer
        Get
            Return CoverPeriodTerm.Years + CoverPeriodTerm.Months \ 12
        End Get
    End Property

End Class

''' <summary>
''' A period held as months and years.
''' </summary>
<Serializable(), ComponentModel.TypeConverter(GetType(PropertyGridConverter))> Public Class MonthsYears

    Sub New()
    End Sub

    Sub New(ByVal Months As Integer, ByVal Years As Integer)
        Me.Months = Months
        Me.Years = Years
    End Sub

    Public Property Months As Integer
    Public Property Years As Integer

End Class

''' <summary>
''' The mortgaged property's address and the scheme it is bought under.
''' </summary>
<Serializable(), ComponentModel.TypeConverter(GetType(PropertyGridConverter))> Public Class MortgageAddress
    Inherits Address

    Public Property BuyToLet As Boolean
    Public Property SharedOwnership As Boolean
    Public Property RightToBuy As Boolean

End Class

''' <summary>
''' The cover asked for.
''' </summary>
<Serializable(), ComponentModel.TypeConverter(GetType(PropertyGridConverter))> Public Class InsuranceRequest

    Public Property Holder As eClientInfoHolderInfo
    Public Property BenefitAmount As Decimal
    Public Property PremiumAmount As Decimal
    Public Property MonthlyPayment As Decimal
    Public Property CISumassured As Decimal
    Public Property BenefitBasis As eBenefitBasis
    Public Property BenefitRate As eBenefitRate
    Public Property HasWaiver As Boolean
    Public Property IncludeTerminalIllness As Boolean
    Public Property IsGuaranteed As Boolean
    Public Property isCriticalIllness As Boolean
    ''' <summary>
    ''' In years.
    ''' </summary>
    Public Property Term As Integer
    Public Property ToAge As Integer

End Class

''' <summary>
''' The references that tie a quote to the integration's own records. They are stored on the
''' product when a quote is imported and sent back for a review or an application.
''' </summary>
<Serializable(), ComponentModel.TypeConverter(GetType(PropertyGridConverter))> Public Class ApplicationData

    Public Property ComparisonRef As String
    Public Property Integration As String
    Public Property ProductID As String
    Public Property QuoteRef As String
    Public Property TheirServiceId As String
    ''' <summary>
    ''' A Guid in text form.
    ''' </summary>
    Public Property ComparisonAdviceProcessID As String
    Public Property ComparisonProductID As String

End Class

''' <summary>
''' A card payment to be taken.
''' </summary>
<Serializable(), ComponentModel.TypeConverter(GetType(PropertyGridConverter))> Public Class CardPayment

    Public Property Amount As Decimal
    Public Property CardHolder As String
    Public Property CardNumber As String
    Public Property ExpiryDateMonth As Integer
    Public Property ExpiryDateYear As Integer
    Public Property StartDateMonth As Integer
    Public Property StartDateYear As Integer
    Public Property issueNumber As String
    Public Property SecurityCode As String
    Public Property HouseNumber As String
    Public Property AddressLine1 As String
    Public Property PostCode As String
    Public Property Merchant As String
    Public Property PaymentType As eCreditCardPaymentType
    Public Property ProductCaseRef As String

End Class
