Imports STANDARDIZE.[New].Serialization.PropertyGrid.CommonTypes.PropertyGridConverter

''' <summary>
''' Information refering to the completed AVM returned from the integration
''' </summary>
''' <remarks></remarks>
<Serializable(), ComponentModel.TypeConverter(GetType(PropertyGridConverter)), ComponentModel.Description("Information refering to the completed AVM returned from the integration")> Public Class AVMdetail


    ''' <summary>
    ''' Integer, so the valuation holds whole units only, up to Integer.MaxValue.
    ''' </summary>
    Public Property PropertyValuation As Integer


End Class
''' <summary>
''' Credit Card payment Data
''' </summary>
''' <remarks></remarks>
<Serializable(), ComponentModel.TypeConverter(GetType(PropertyGridConverter))> Public Class CreditCardPayment

    Public Property AuthorisationResponse As String
    Public Property PaymentSuccess As Boolean
    Public Property FailureReason As String
    ''' <summary>
    ''' Kept as text, so the amount gets no numeric parsing or range check.
    ''' </summary>
    Public Property TotalValue As String

End Class


''' <summary>
''' Buildings and Contents Details
''' </summary>
''' <remarks></remarks>
<ComponentModel.TypeConverter(GetType(PropertyGridConverter)), ComponentModel.Description("Buildings and Contents Details")> Public Class BuildingsContentsDetail

    Public Property BuildingsAccidentalDamage As Boolean
    Public Property BuildingsCover As Boolean
    ''' <summary>
    ''' Sums here are Long, while the sums assured on the insurance classes are Integer.
    ''' </summary>
    Public Property BuildingsSumAssured As Long
    Public Property BuildingsVoluntaryExcess As Long
    Public Property ContentsCover As Boolean
    Public Property ContentsSumAssured As Long
    Public Property FamilyLegalProtectionCover As Boolean


End Class

''' <summary>
''' Information such as payback value terms ect for Critical Illness data
''' </summary>
''' <remarks></remarks>
<Serializable(), ComponentModel.TypeConverter(GetType(PropertyGridConverter))> Public Class CriticalIllnessDetail

    ''' <summary>
    ''' Stands alone rather than inheriting InsuranceDetailBase. It has TermYears here, against
    ''' TermsYears on the base class.
    ''' </summary>
    Public Property TermYears As Integer
    Public Property SumAssured As Integer
    Public Property HasGuaranteedPremium As Boolean
    Public Property HasTerminalIllnessCover As Boolean

End Class
''' <summary>
''' Information such as pay out values and deferments periods ect
''' </summary>
''' <remarks></remarks>
Public Class IncomeProtectionDetail
    Inherits InsuranceDetailBase
    ''' <summary>
    ''' Also inherits term, sum assured and the cover flags from InsuranceDetailBase.
    ''' </summary>
    Public Property PayableFor As Integer
    Public Property LevelOfBenefit As Integer
    Public Property DeferedPeriodWeeks As Integer 'Deffered period. Weeks of waiting before claim.

End Class


''' <summary>
''' Insurance Details
''' </summary>
''' <remarks></remarks>
<ComponentModel.TypeConverter(GetType(PropertyGridConverter)), ComponentModel.Description("Insurance Details")> Public MustInherit Class InsuranceDetailBase

    Public Property IncreasingByRate As String
    ''' <summary>
    ''' Does the insurance have a guaranteed premium
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ComponentModel.Description("Does the insurance have a guaranteed premium")> Public Property HasGuaranteedPremium As Boolean

    ''' <summary>
    ''' Property names become XML element names. Renaming this or any other property makes older
    ''' saved files load that value as its default.
    ''' </summary>
    <ComponentModel.Description("The number of years for the cover")> Public Property TermsYears As Integer
    ''' <summary>
    ''' The sum to be insured
    ''' </summary>
    ''' <remarks></remarks>
     <ComponentModel.Description("The sum to be insured")> Public Property SumAssured As Integer
    ''' <summary>
    ''' Is LifeCover included
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Obsolete("Please use HasTerminallIllnessCover")> <ComponentModel.Description("Is LifeCover included")> Public Property IncludesLifeCover As Boolean
    ''' <summary>
    ''' Has terminal Illness cover been included
    ''' </summary>
    Public Property HasTerminalIllnessCover As Boolean
    ''' <summary>
    ''' Has critical illness been included
    ''' </summary>
    ''' <remarks></remarks>
     <ComponentModel.Description("Has critical illness been included")> Public Property IncludesCriticalIllness As Boolean

    ''' <summary>
    ''' Insurance policy clause or option allowing a policyholder who becomes disabled or seriously ill to not pay the premiums.
    ''' </summary>
    ''' <remarks></remarks>
    ''' 
    <ComponentModel.Description("Insurance policy clause or option allowing a policyholder who becomes disabled or seriously ill to not pay the premiums.")> Public Property Wavier As Boolean


    ''' <summary>
    ''' The Level of cover 
    '''</summary>
    ''' <remarks></remarks>
    <ComponentModel.Description("The Level of cover ")> Public Property CoverLevel As eInsuranceCoverLevel

End Class

<Serializable, ComponentModel.TypeConverter(GetType(PropertyGridConverter))> Public Class InsuranceQuote


    ''' <summary>
    ''' This has no initializer, so it stays Nothing unless set. Check before use, unlike LifeQuote
    ''' and BuildingsContentsQuote.
    ''' </summary>
    Public Property IncomeProtectionQuote As IncomeProtectionDetail

    Private _MPPIDetail As MPPIDetail
    ''' <summary>
    ''' Also Nothing by default.
    ''' </summary>
    Public Property MPPIquote As MPPIDetail
        Get
            Return _MPPIDetail
        End Get
        Set(value As MPPIDetail)
            _MPPIDetail = value
        End Set
    End Property

    Public Property Category As String
    Public Property ProviderId As String
    Public Property ProductType As eIntegrationType

    ''' <summary>
    ''' Quote Reference
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Reference As String
    ''' <summary>
    ''' The Insurance Provider
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Provider As String

    Public Property PremiumFrequency As eInsuranceQuotePremiumFrequency
    ''' <summary>
    ''' Decimal keeps the amount exact. Read it together with PremiumFrequency.
    ''' </summary>
    Public Property Premium As Decimal
    ''' <summary>
    ''' Any initial commission when incurred, How much will be paid to the introducer.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property InitialCommission As Decimal
    Public Property ProductName As String
    ''' <summary>
    ''' Documents
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Documents As New Documents
    Public Property Notes As String

    ''' <summary>
    ''' Created up front so callers can set fields straight away. When the XML has no element for
    ''' it, loading leaves this empty instance in place.
    ''' </summary>
    Private mLifeQuote As New LifeInsuranceDetail
    Private _buildingsContentsQuote As New BuildingsContentsDetail

    Public Property CriticalIllness As New CriticalIllnessDetail

    Public Property BuildingsContentsQuote As BuildingsContentsDetail
        Get
            Return _buildingsContentsQuote
        End Get
        Set(value As BuildingsContentsDetail)
            _buildingsContentsQuote = value
        End Set
    End Property

    Public Property LifeQuote As LifeInsuranceDetail
        Get
            Return mLifeQuote
        End Get
        Set(value As LifeInsuranceDetail)
            mLifeQuote = value
        End Set
    End Property

    ''' <summary>
    ''' It has no access keyword, but VB class properties default to Public, so it is serialized
    ''' like the rest.
    ''' </summary>
    Property ApplicationData As ApplicationData

    Public Property Holder As eClientInfoHolderInfo

    ''' <summary>
    ''' Left out of the XML when False.
    ''' </summary>
    <ComponentModel.DefaultValue(False)>
   Public Property IsMultiBenefitProduct As Boolean

End Class

<ComponentModel.Description("Insurance Details"), ComponentModel.TypeConverter(GetType(PropertyGridConverter))> Public Class MPPIDetail



    ''' <summary>
    ''' The period units differ: months here, and weeks for the deferred period.
    ''' </summary>
    Public Property PayableForMonths As Integer
    Public Property LevelOfBenefit As Integer

    Public Property DeferedPeriodWeeks As Integer 'Deffered period. Weeks of waiting before claim.


End Class


''' <summary>
''' This class adds nothing. It is needed as a concrete type because InsuranceDetailBase is
''' MustInherit and cannot be created with New.
''' </summary>
Public Class LifeInsuranceDetail
    Inherits InsuranceDetailBase


End Class
