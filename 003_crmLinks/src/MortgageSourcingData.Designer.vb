Option Strict On
Option Explicit On


'''<remarks/>
<Serializable(), _
 Xml.Serialization.XmlRootAttribute(Namespace:="", isNullable:=False)> _
Public Class MortgageSourcingData
    Private controlField As MortgageSourcingDataControl

    Private mortgageField As MortgageSourcingDataMortgage

    Private lenderField As Lender

    Private applicantField() As MortgageSourcingDataApplicant

    Private propertyToBeMortgagedField As MortgageSourcingDataPropertyToBeMortgaged

    Private remortgageField As MortgageSourcingDataRemortgage

    Private sellingAgentField As MortgageSourcingDataSellingAgent

    Private solicitorField As MortgageSourcingDataSolicitor

    Private insuranceField As MortgageSourcingDataInsurance

    '''<remarks/>
    Public Property Control() As MortgageSourcingDataControl
        Get
            Return Me.controlField
        End Get
        Set(ByVal value As MortgageSourcingDataControl)
            Me.controlField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Mortgage() As MortgageSourcingDataMortgage
        Get
            Return Me.mortgageField
        End Get
        Set(ByVal value As MortgageSourcingDataMortgage)
            Me.mortgageField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Lender() As Lender
        Get
            Return Me.lenderField
        End Get
        Set(ByVal value As Lender)
            Me.lenderField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Applicant")> _
    Public Property Applicant() As MortgageSourcingDataApplicant()
        Get
            Return Me.applicantField
        End Get
        Set(ByVal value As MortgageSourcingDataApplicant())
            Me.applicantField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PropertyToBeMortgaged() As MortgageSourcingDataPropertyToBeMortgaged
        Get
            Return Me.propertyToBeMortgagedField
        End Get
        Set(ByVal value As MortgageSourcingDataPropertyToBeMortgaged)
            Me.propertyToBeMortgagedField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Remortgage() As MortgageSourcingDataRemortgage
        Get
            Return Me.remortgageField
        End Get
        Set(ByVal value As MortgageSourcingDataRemortgage)
            Me.remortgageField = value
        End Set
    End Property

    '''<remarks/>
    Public Property SellingAgent() As MortgageSourcingDataSellingAgent
        Get
            Return Me.sellingAgentField
        End Get
        Set(ByVal value As MortgageSourcingDataSellingAgent)
            Me.sellingAgentField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Solicitor() As MortgageSourcingDataSolicitor
        Get
            Return Me.solicitorField
        End Get
        Set(ByVal value As MortgageSourcingDataSolicitor)
            Me.solicitorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Insurance() As MortgageSourcingDataInsurance
        Get
            Return Me.insuranceField
        End Get
        Set(ByVal value As MortgageSourcingDataInsurance)
            Me.insuranceField = value
        End Set
    End Property
End Class

'''<remarks/>
<Serializable(), _
 Xml.Serialization.XmlRootAttribute(Namespace:="", isNullable:=False)> _
Public Class Income

    Private basicAnnualSalaryField As Decimal

    Private basicAnnualSalaryFieldSpecified As Boolean

    Private regularAnnualOvertimeField As Decimal

    Private regularAnnualOvertimeFieldSpecified As Boolean

    Private regularAnnualBonusField As Decimal

    Private regularAnnualBonusFieldSpecified As Boolean

    Private guaranteedAnnualOvertimeField As Decimal

    Private guaranteedAnnualOvertimeFieldSpecified As Boolean

    Private guaranteedAnnualBonusField As Decimal

    Private guaranteedAnnualBonusFieldSpecified As Boolean

    Private otherIncomeTotalField As Decimal

    Private otherIncomeTotalFieldSpecified As Boolean

    Private higherRateTaxPayableField As SByte

    Private higherRateTaxPayableFieldSpecified As Boolean

    Private netIncomeMonthlyField As Decimal

    Private netIncomeMonthlyFieldSpecified As Boolean

    Private fluctuatingIncomeField As IncomeFluctuatingIncome

    Private fluctuatingIncomeFieldSpecified As Boolean

    Private taxableIncomeLastYearField As Decimal

    Private taxableIncomeLastYearFieldSpecified As Boolean

    Private taxableIncomeYearBeforeLastField As Decimal

    Private taxableIncomeYearBeforeLastFieldSpecified As Boolean

    Private taxableIncomeThreeYearsAgoField As Decimal

    Private taxableIncomeThreeYearsAgoFieldSpecified As Boolean

    Private businessShareField As SByte

    Private businessShareFieldSpecified As Boolean

    '''<remarks/>
    Public Property BasicAnnualSalary() As Decimal
        Get
            Return Me.basicAnnualSalaryField
        End Get
        Set(ByVal value As Decimal)
            Me.basicAnnualSalaryField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BasicAnnualSalarySpecified() As Boolean
        Get
            Return Me.basicAnnualSalaryFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.basicAnnualSalaryFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property RegularAnnualOvertime() As Decimal
        Get
            Return Me.regularAnnualOvertimeField
        End Get
        Set(ByVal value As Decimal)
            Me.regularAnnualOvertimeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RegularAnnualOvertimeSpecified() As Boolean
        Get
            Return Me.regularAnnualOvertimeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.regularAnnualOvertimeFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property RegularAnnualBonus() As Decimal
        Get
            Return Me.regularAnnualBonusField
        End Get
        Set(ByVal value As Decimal)
            Me.regularAnnualBonusField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RegularAnnualBonusSpecified() As Boolean
        Get
            Return Me.regularAnnualBonusFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.regularAnnualBonusFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property GuaranteedAnnualOvertime() As Decimal
        Get
            Return Me.guaranteedAnnualOvertimeField
        End Get
        Set(ByVal value As Decimal)
            Me.guaranteedAnnualOvertimeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property GuaranteedAnnualOvertimeSpecified() As Boolean
        Get
            Return Me.guaranteedAnnualOvertimeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.guaranteedAnnualOvertimeFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property GuaranteedAnnualBonus() As Decimal
        Get
            Return Me.guaranteedAnnualBonusField
        End Get
        Set(ByVal value As Decimal)
            Me.guaranteedAnnualBonusField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property GuaranteedAnnualBonusSpecified() As Boolean
        Get
            Return Me.guaranteedAnnualBonusFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.guaranteedAnnualBonusFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property OtherIncomeTotal() As Decimal
        Get
            Return Me.otherIncomeTotalField
        End Get
        Set(ByVal value As Decimal)
            Me.otherIncomeTotalField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property OtherIncomeTotalSpecified() As Boolean
        Get
            Return Me.otherIncomeTotalFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.otherIncomeTotalFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.CLSCompliant(False)> _
    Public Property HigherRateTaxPayable() As SByte
        Get
            Return Me.higherRateTaxPayableField
        End Get
        Set(ByVal value As SByte)
            Me.higherRateTaxPayableField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property HigherRateTaxPayableSpecified() As Boolean
        Get
            Return Me.higherRateTaxPayableFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.higherRateTaxPayableFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property NetIncomeMonthly() As Decimal
        Get
            Return Me.netIncomeMonthlyField
        End Get
        Set(ByVal value As Decimal)
            Me.netIncomeMonthlyField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NetIncomeMonthlySpecified() As Boolean
        Get
            Return Me.netIncomeMonthlyFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.netIncomeMonthlyFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property FluctuatingIncome() As IncomeFluctuatingIncome
        Get
            Return Me.fluctuatingIncomeField
        End Get
        Set(ByVal value As IncomeFluctuatingIncome)
            Me.fluctuatingIncomeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FluctuatingIncomeSpecified() As Boolean
        Get
            Return Me.fluctuatingIncomeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fluctuatingIncomeFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property TaxableIncomeLastYear() As Decimal
        Get
            Return Me.taxableIncomeLastYearField
        End Get
        Set(ByVal value As Decimal)
            Me.taxableIncomeLastYearField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TaxableIncomeLastYearSpecified() As Boolean
        Get
            Return Me.taxableIncomeLastYearFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.taxableIncomeLastYearFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property TaxableIncomeYearBeforeLast() As Decimal
        Get
            Return Me.taxableIncomeYearBeforeLastField
        End Get
        Set(ByVal value As Decimal)
            Me.taxableIncomeYearBeforeLastField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TaxableIncomeYearBeforeLastSpecified() As Boolean
        Get
            Return Me.taxableIncomeYearBeforeLastFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.taxableIncomeYearBeforeLastFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property TaxableIncomeThreeYearsAgo() As Decimal
        Get
            Return Me.taxableIncomeThreeYearsAgoField
        End Get
        Set(ByVal value As Decimal)
            Me.taxableIncomeThreeYearsAgoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TaxableIncomeThreeYearsAgoSpecified() As Boolean
        Get
            Return Me.taxableIncomeThreeYearsAgoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.taxableIncomeThreeYearsAgoFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.CLSCompliant(False)> _
    Public Property BusinessShare() As SByte
        Get
            Return Me.businessShareField
        End Get
        Set(ByVal value As SByte)
            Me.businessShareField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BusinessShareSpecified() As Boolean
        Get
            Return Me.businessShareFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.businessShareFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<Serializable(), _
 Xml.Serialization.XmlRootAttribute(Namespace:="", isNullable:=False)> _
Public Class Lender
    Private nameField As String

    Private contactNameField As String

    Private addressField As Address

    Private telephoneNoField As String

    Private faxNoField As String

    Private accountRollNoField As String

    Private interestRateFixedField As Decimal

    Private interestRateFixedFieldSpecified As Boolean

    Private interestRateuntilField As Date

    Private interestRateuntilFieldSpecified As Boolean

    Private productDescriptionField As String

    Private productBaseRateField As Decimal

    Private productBaseRateFieldSpecified As Boolean

    Private cashbackField As Decimal

    Private cashbackFieldSpecified As Boolean

    Private mortgageIndemnityGuaranteeField As Decimal

    Private mortgageIndemnityGuaranteeFieldSpecified As Boolean

    Private agreementInPrincipleDecisionDateField As Date

    Private agreementInPrincipleDecisionDateFieldSpecified As Boolean

    '''<remarks/>
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ContactName() As String
        Get
            Return Me.contactNameField
        End Get
        Set(ByVal value As String)
            Me.contactNameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Address() As Address
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As Address)
            Me.addressField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TelephoneNo() As String
        Get
            Return Me.telephoneNoField
        End Get
        Set(ByVal value As String)
            Me.telephoneNoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FaxNo() As String
        Get
            Return Me.faxNoField
        End Get
        Set(ByVal value As String)
            Me.faxNoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property AccountRollNo() As String
        Get
            Return Me.accountRollNoField
        End Get
        Set(ByVal value As String)
            Me.accountRollNoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property InterestRateFixed() As Decimal
        Get
            Return Me.interestRateFixedField
        End Get
        Set(ByVal value As Decimal)
            Me.interestRateFixedField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property InterestRateFixedSpecified() As Boolean
        Get
            Return Me.interestRateFixedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.interestRateFixedFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property InterestRateuntil() As Date
        Get
            Return Me.interestRateuntilField
        End Get
        Set(ByVal value As Date)
            Me.interestRateuntilField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property InterestRateuntilSpecified() As Boolean
        Get
            Return Me.interestRateuntilFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.interestRateuntilFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ProductDescription() As String
        Get
            Return Me.productDescriptionField
        End Get
        Set(ByVal value As String)
            Me.productDescriptionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ProductBaseRate() As Decimal
        Get
            Return Me.productBaseRateField
        End Get
        Set(ByVal value As Decimal)
            Me.productBaseRateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ProductBaseRateSpecified() As Boolean
        Get
            Return Me.productBaseRateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.productBaseRateFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property Cashback() As Decimal
        Get
            Return Me.cashbackField
        End Get
        Set(ByVal value As Decimal)
            Me.cashbackField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CashbackSpecified() As Boolean
        Get
            Return Me.cashbackFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cashbackFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property MortgageIndemnityGuarantee() As Decimal
        Get
            Return Me.mortgageIndemnityGuaranteeField
        End Get
        Set(ByVal value As Decimal)
            Me.mortgageIndemnityGuaranteeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MortgageIndemnityGuaranteeSpecified() As Boolean
        Get
            Return Me.mortgageIndemnityGuaranteeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.mortgageIndemnityGuaranteeFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property AgreementInPrincipleDecisionDate() As Date
        Get
            Return Me.agreementInPrincipleDecisionDateField
        End Get
        Set(ByVal value As Date)
            Me.agreementInPrincipleDecisionDateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AgreementInPrincipleDecisionDateSpecified() As Boolean
        Get
            Return Me.agreementInPrincipleDecisionDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.agreementInPrincipleDecisionDateFieldSpecified = value
        End Set
    End Property
End Class
