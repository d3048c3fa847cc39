' Holds mortgage data as plain classes that XmlSerializer converts to and from a remote service's
' XML. mbClientProducts wraps an array of mbMortgageProduct, and each of those carries one
' mbIllustration plus a product filter and sourced schemes. Every property simply reads or writes
' a private field, with no checks, so whatever a caller assigns is what gets written. Value-typed
' members are paired with a Boolean XxxSpecified property: the serializer writes the element only
' when that flag is True, and it sets the flag itself when it reads the element back.
' Reference-typed members are marked nullable instead, so Nothing is written as an explicit nil
' element rather than dropped.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MBIntegration
    
    ''' <summary>
    ''' These attributes bind mbIllustration to an XML type namespace, so its elements are qualified
    ''' under that namespace when they are written and expected there when they are read.
    ''' Serializable lets runtime serialization copy the private fields directly, including every
    ''' Specified flag. DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbIllustration
        
        ''' <summary>
        ''' Starts as False like any Boolean. A False read here cannot be told apart from "not sent"
        ''' without also checking adverseFieldSpecified.
        ''' </summary>
        Private adverseField As Boolean
        
        ''' <summary>
        ''' Paired with adverseField. The serializer reads it through AdverseSpecified to decide
        ''' whether to write an Adverse element, and sets it to True when an Adverse element is
        ''' present on input.
        ''' </summary>
        Private adverseFieldSpecified As Boolean
        
        Private advisedField As Boolean
        
        Private advisedFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference fields like this one have no Specified partner. What appears on the wire
        ''' depends only on whether the field is Nothing, together with the IsNullable setting on
        ''' its property.
        ''' </summary>
        Private applicantsField As mbIllustrationApplicants
        
        ''' <summary>
        ''' A Nullable(Of Date) with a Specified flag can produce three outputs. Flag False omits
        ''' the element, flag True with Nothing writes a nil element, and flag True with a date
        ''' writes that date.
        ''' </summary>
        Private commenceByField As System.Nullable(Of Date)
        
        Private commenceByFieldSpecified As Boolean
        
        Private createdField As System.Nullable(Of Date)
        
        Private createdFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer amounts default to 0. While depositEquityFieldSpecified is False the element is
        ''' left out entirely, so a real deposit of 0 is only sent once the flag is set True.
        ''' </summary>
        Private depositEquityField As Integer
        
        Private depositEquityFieldSpecified As Boolean
        
        Private documentReferenceField As String
        
        ''' <summary>
        ''' Stored exactly as assigned, with no rounding and no range check. Any Double, including a
        ''' negative one, is written unchanged when feesAddedFieldSpecified is True.
        ''' </summary>
        Private feesAddedField As Double
        
        Private feesAddedFieldSpecified As Boolean
        
        Private financialsField As mbIllustrationFinancials
        
        ''' <summary>
        ''' Enum fields default to the enum value 0. That default is written only if
        ''' illustrationTypeFieldSpecified is True, so reading IllustrationType without checking the
        ''' flag can return a value the service never sent.
        ''' </summary>
        Private illustrationTypeField As mbEnum_IllustrationType
        
        Private illustrationTypeFieldSpecified As Boolean
        
        Private incomeMultiplesField As mbEnum_IncomeMultiples
        
        Private incomeMultiplesFieldSpecified As Boolean
        
        Private initialRateTypeField As mbEnum_IllustrationInitialRateType
        
        Private initialRateTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Array fields are stored and returned by reference, so editing an element of the returned
        ''' array changes this object. Nothing is written as a nil wrapper, while an empty array is
        ''' written as an empty wrapper element.
        ''' </summary>
        Private insurancesField() As mbIllustrationInsurance
        
        Private interestRateChargePeriodField As mbEnum_IllustrationInterestRateChargePeriod
        
        Private interestRateChargePeriodFieldSpecified As Boolean
        
        ''' <summary>
        ''' The Intermediary flag and the IntermediaryDetails object are independent. Setting either
        ''' one leaves the other untouched.
        ''' </summary>
        Private intermediaryField As Boolean
        
        Private intermediaryFieldSpecified As Boolean
        
        Private intermediaryDetailsField As mbIllustrationIntermediary
        
        Private kFICheckedField As Boolean
        
        Private kFICheckedFieldSpecified As Boolean
        
        Private kFILenderNameField As String
        
        ''' <summary>
        ''' From here the fields run in ordinal, case-sensitive name order, matching the property
        ''' order: LTV comes before LenderCategory, and MBLSchemeNumber before MaxLTV. Keep any new
        ''' member in that sequence so the element order written does not shift.
        ''' </summary>
        Private lTVField As Double
        
        Private lTVFieldSpecified As Boolean
        
        Private lenderCategoryField As String
        
        Private lenderNameField As String
        
        Private lenderProductCodeField As String
        
        ''' <summary>
        ''' For example, setting LoanAmount = 250000 while LoanAmountSpecified stays False produces
        ''' XML with no LoanAmount element. The amount is sent only after LoanAmountSpecified =
        ''' True.
        ''' </summary>
        Private loanAmountField As Integer
        
        Private loanAmountFieldSpecified As Boolean
        
        Private mBLLenderNumberField As String
        
        Private mBLSchemeNumberField As String
        
        ''' <summary>
        ''' Nothing here ties maxLTVField to lTVField. A caller can store an LTV above MaxLTV, and
        ''' both values are still written as given.
        ''' </summary>
        Private maxLTVField As Double
        
        Private maxLTVFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each entry in this array becomes one child element inside the PaymentSchedule wrapper.
        ''' Entries are written and read back in array order.
        ''' </summary>
        Private paymentScheduleField() As mbIllustrationPaymentSchedule
        
        Private productChannelField As mbEnum_IllustrationProductChannel
        
        Private productChannelFieldSpecified As Boolean
        
        Private productDescriptionField As String
        
        Private productFeaturesField As String
        
        Private propertyPriceField As Integer
        
        Private propertyPriceFieldSpecified As Boolean
        
        Private purchaseTypeField As mbEnum_PurchaseType
        
        Private purchaseTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept as a raw Integer with no unit conversion. The class does not relate it to
        ''' tieInPeriodInMonthsField or termField.
        ''' </summary>
        Private rateControlPeriodInMonthsField As Integer
        
        Private rateControlPeriodInMonthsFieldSpecified As Boolean
        
        Private ratesAndPaymentsField() As mbIllustrationRateAndPayment
        
        Private referenceField As String
        
        Private repaymentBasisField As mbEnum_RepaymentBasis
        
        Private repaymentBasisFieldSpecified As Boolean
        
        Private repaymentVehicleField As mbEnum_RepaymentVehicle
        
        Private repaymentVehicleFieldSpecified As Boolean
        
        ''' <summary>
        ''' Term is sent unchanged whenever termFieldSpecified is True. The class applies no unit or
        ''' bounds to it.
        ''' </summary>
        Private termField As Integer
        
        Private termFieldSpecified As Boolean
        
        Private tieInPeriodInMonthsField As Integer
        
        Private tieInPeriodInMonthsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Not computed from loanAmountField or feesAddedField. It is stored independently, so
        ''' keeping the three consistent is up to whoever fills the object.
        ''' </summary>
        Private totalBorrowingField As Integer
        
        Private totalBorrowingFieldSpecified As Boolean
        
        Private trackerTypeField As String
        
        ''' <summary>
        ''' validityPeriodField and validityValueField each have their own Specified flag. Setting
        ''' one flag does not set the other, so sending both needs both flags True.
        ''' </summary>
        Private validityPeriodField As mbEnum_IllustrationValidityPeriod
        
        Private validityPeriodFieldSpecified As Boolean
        
        Private validityValueField As Integer
        
        Private validityValueFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String rather than a Boolean, so it has no Specified flag. Nothing is written as a nil
        ''' Verified element.
        ''' </summary>
        Private verifiedField As String
        
        '''<remarks/>
        Public Property Adverse() As Boolean
            Get
                ' Returns the stored field as is. No default is substituted when AdverseSpecified
                ' is False.
                Return Me.adverseField
            End Get
            Set
                ' Assigning Adverse does not touch AdverseSpecified. Both must be set for the
                ' value to reach the XML.
                Me.adverseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AdverseSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. The serializer still links it to
                ' Adverse through the Value-plus-"Specified" naming rule, so renaming either
                ' property breaks that link.
                Return Me.adverseFieldSpecified
            End Get
            Set
                Me.adverseFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Advised() As Boolean
            Get
                Return Me.advisedField
            End Get
            Set
                Me.advisedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AdvisedSpecified() As Boolean
            Get
                Return Me.advisedFieldSpecified
            End Get
            Set
                Me.advisedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Applicants() As mbIllustrationApplicants
            Get
                ' Returns the same applicants object held in the field, so changes made through it
                ' change this illustration.
                Return Me.applicantsField
            End Get
            Set
                ' Assigning Nothing makes the serializer write a nil Applicants element instead of
                ' omitting it.
                Me.applicantsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CommenceBy() As System.Nullable(Of Date)
            Get
                ' Can return Nothing even when CommenceBySpecified is True. In that case the
                ' serializer writes a nil element.
                Return Me.commenceByField
            End Get
            Set
                Me.commenceByField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CommenceBySpecified() As Boolean
            Get
                Return Me.commenceByFieldSpecified
            End Get
            Set
                ' Must be set True for any CommenceBy element to be written, including a nil one.
                Me.commenceByFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Created() As System.Nullable(Of Date)
            Get
                Return Me.createdField
            End Get
            Set
                ' Setting a date here has no effect on output until CreatedSpecified is True.
                Me.createdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreatedSpecified() As Boolean
            Get
                Return Me.createdFieldSpecified
            End Get
            Set
                Me.createdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DepositEquity() As Integer
            Get
                Return Me.depositEquityField
            End Get
            Set
                ' Stores the Integer unchanged, with no check against PropertyPrice or LoanAmount.
                Me.depositEquityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DepositEquitySpecified() As Boolean
            Get
                Return Me.depositEquityFieldSpecified
            End Get
            Set
                Me.depositEquityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DocumentReference() As String
            Get
                ' Because IsNullable is True, a Nothing reference is written as a nil element
                ' rather than being left out.
                Return Me.documentReferenceField
            End Get
            Set
                Me.documentReferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FeesAdded() As Double
            Get
                Return Me.feesAddedField
            End Get
            Set
                ' Values are kept at full Double precision, and the XML text form of the number is
                ' produced by the serializer.
                Me.feesAddedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FeesAddedSpecified() As Boolean
            Get
                Return Me.feesAddedFieldSpecified
            End Get
            Set
                Me.feesAddedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Financials() As mbIllustrationFinancials
            Get
                Return Me.financialsField
            End Get
            Set
                ' Replacing the financials object swaps the whole reference, and the previous
                ' object is no longer reachable from this illustration.
                Me.financialsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IllustrationType() As mbEnum_IllustrationType
            Get
                Return Me.illustrationTypeField
            End Get
            Set
                Me.illustrationTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IllustrationTypeSpecified() As Boolean
            Get
                Return Me.illustrationTypeFieldSpecified
            End Get
            Set
                ' As with every Specified flag here, the serializer sets this to True when it
                ' reads an IllustrationType element and leaves it False otherwise.
                Me.illustrationTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IncomeMultiples() As mbEnum_IncomeMultiples
            Get
                Return Me.incomeMultiplesField
            End Get
            Set
                Me.incomeMultiplesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IncomeMultiplesSpecified() As Boolean
            Get
                Return Me.incomeMultiplesFieldSpecified
            End Get
            Set
                Me.incomeMultiplesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InitialRateType() As mbEnum_IllustrationInitialRateType
            Get
                Return Me.initialRateTypeField
            End Get
            Set
                Me.initialRateTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property InitialRateTypeSpecified() As Boolean
            Get
                Return Me.initialRateTypeFieldSpecified
            End Get
            Set
                Me.initialRateTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Insurances() As mbIllustrationInsurance()
            Get
                ' Returns the live array rather than a copy.
                Return Me.insurancesField
            End Get
            Set
                ' Assigning Nothing produces a nil Insurances wrapper on output.
                Me.insurancesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InterestRateChargePeriod() As mbEnum_IllustrationInterestRateChargePeriod
            Get
                Return Me.interestRateChargePeriodField
            End Get
            Set
                Me.interestRateChargePeriodField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property InterestRateChargePeriodSpecified() As Boolean
            Get
                Return Me.interestRateChargePeriodFieldSpecified
            End Get
            Set
                Me.interestRateChargePeriodFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Intermediary() As Boolean
            Get
                Return Me.intermediaryField
            End Get
            Set
                Me.intermediaryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IntermediarySpecified() As Boolean
            Get
                Return Me.intermediaryFieldSpecified
            End Get
            Set
                Me.intermediaryFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IntermediaryDetails() As mbIllustrationIntermediary
            Get
                Return Me.intermediaryDetailsField
            End Get
            Set
                ' Can be set whether or not Intermediary is True, since the class enforces no
                ' relation between them.
                Me.intermediaryDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KFIChecked() As Boolean
            Get
                Return Me.kFICheckedField
            End Get
            Set
                Me.kFICheckedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property KFICheckedSpecified() As Boolean
            Get
                Return Me.kFICheckedFieldSpecified
            End Get
            Set
                Me.kFICheckedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property KFILenderName() As String
            Get
                Return Me.kFILenderNameField
            End Get
            Set
                Me.kFILenderNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LTV() As Double
            Get
                Return Me.lTVField
            End Get
            Set
                ' Stored without validation, so a ratio outside any expected range is written as
                ' given.
                Me.lTVField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LTVSpecified() As Boolean
            Get
                Return Me.lTVFieldSpecified
            End Get
            Set
                Me.lTVFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LenderCategory() As String
            Get
                Return Me.lenderCategoryField
            End Get
            Set
                Me.lenderCategoryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LenderName() As String
            Get
                Return Me.lenderNameField
            End Get
            Set
                Me.lenderNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LenderProductCode() As String
            Get
                Return Me.lenderProductCodeField
            End Get
            Set
                Me.lenderProductCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LoanAmount() As Integer
            Get
                Return Me.loanAmountField
            End Get
            Set
                ' The setter does not set LoanAmountSpecified. See loanAmountField for the effect.
                Me.loanAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LoanAmountSpecified() As Boolean
            Get
                Return Me.loanAmountFieldSpecified
            End Get
            Set
                Me.loanAmountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MBLLenderNumber() As String
            Get
                Return Me.mBLLenderNumberField
            End Get
            Set
                Me.mBLLenderNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MBLSchemeNumber() As String
            Get
                Return Me.mBLSchemeNumberField
            End Get
            Set
                Me.mBLSchemeNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MaxLTV() As Double
            Get
                Return Me.maxLTVField
            End Get
            Set
                ' Holds the value only. Whether it is written depends on MaxLTVSpecified.
                Me.maxLTVField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MaxLTVSpecified() As Boolean
            Get
                Return Me.maxLTVFieldSpecified
            End Get
            Set
                Me.maxLTVFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property PaymentSchedule() As mbIllustrationPaymentSchedule()
            Get
                Return Me.paymentScheduleField
            End Get
            Set
                ' Stores the caller's array reference, so later edits to that array by the caller
                ' show up in this object.
                Me.paymentScheduleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProductChannel() As mbEnum_IllustrationProductChannel
            Get
                Return Me.productChannelField
            End Get
            Set
                Me.productChannelField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ProductChannelSpecified() As Boolean
            Get
                Return Me.productChannelFieldSpecified
            End Get
            Set
                Me.productChannelFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ProductDescription() As String
            Get
                Return Me.productDescriptionField
            End Get
            Set
                Me.productDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ProductFeatures() As String
            Get
                Return Me.productFeaturesField
            End Get
            Set
                Me.productFeaturesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PropertyPrice() As Integer
            Get
                Return Me.propertyPriceField
            End Get
            Set
                ' Stored independently of DepositEquity and LoanAmount. Nothing here derives one
                ' from the others.
                Me.propertyPriceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PropertyPriceSpecified() As Boolean
            Get
                Return Me.propertyPriceFieldSpecified
            End Get
            Set
                Me.propertyPriceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PurchaseType() As mbEnum_PurchaseType
            Get
                Return Me.purchaseTypeField
            End Get
            Set
                Me.purchaseTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PurchaseTypeSpecified() As Boolean
            Get
                Return Me.purchaseTypeFieldSpecified
            End Get
            Set
                Me.purchaseTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RateControlPeriodInMonths() As Integer
            Get
                Return Me.rateControlPeriodInMonthsField
            End Get
            Set
                Me.rateControlPeriodInMonthsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RateControlPeriodInMonthsSpecified() As Boolean
            Get
                Return Me.rateControlPeriodInMonthsFieldSpecified
            End Get
            Set
                Me.rateControlPeriodInMonthsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property RatesAndPayments() As mbIllustrationRateAndPayment()
            Get
                Return Me.ratesAndPaymentsField
            End Get
            Set
                ' Like the other arrays, the reference is kept and each entry becomes one item
                ' element on output.
                Me.ratesAndPaymentsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Reference() As String
            Get
                Return Me.referenceField
            End Get
            Set
                Me.referenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RepaymentBasis() As mbEnum_RepaymentBasis
            Get
                Return Me.repaymentBasisField
            End Get
            Set
                Me.repaymentBasisField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RepaymentBasisSpecified() As Boolean
            Get
                Return Me.repaymentBasisFieldSpecified
            End Get
            Set
                Me.repaymentBasisFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RepaymentVehicle() As mbEnum_RepaymentVehicle
            Get
                Return Me.repaymentVehicleField
            End Get
            Set
                Me.repaymentVehicleField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RepaymentVehicleSpecified() As Boolean
            Get
                Return Me.repaymentVehicleFieldSpecified
            End Get
            Set
                Me.repaymentVehicleFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Term() As Integer
            Get
                Return Me.termField
            End Get
            Set
                ' Any Integer is accepted, including 0 or a negative value.
                Me.termField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TermSpecified() As Boolean
            Get
                Return Me.termFieldSpecified
            End Get
            Set
                Me.termFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TieInPeriodInMonths() As Integer
            Get
                Return Me.tieInPeriodInMonthsField
            End Get
            Set
                Me.tieInPeriodInMonthsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TieInPeriodInMonthsSpecified() As Boolean
            Get
                Return Me.tieInPeriodInMonthsFieldSpecified
            End Get
            Set
                Me.tieInPeriodInMonthsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalBorrowing() As Integer
            Get
                Return Me.totalBorrowingField
            End Get
            Set
                ' Assigning here does not update LoanAmount or FeesAdded, and they do not update
                ' this.
                Me.totalBorrowingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalBorrowingSpecified() As Boolean
            Get
                Return Me.totalBorrowingFieldSpecified
            End Get
            Set
                Me.totalBorrowingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TrackerType() As String
            Get
                Return Me.trackerTypeField
            End Get
            Set
                Me.trackerTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValidityPeriod() As mbEnum_IllustrationValidityPeriod
            Get
                Return Me.validityPeriodField
            End Get
            Set
                Me.validityPeriodField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValidityPeriodSpecified() As Boolean
            Get
                Return Me.validityPeriodFieldSpecified
            End Get
            Set
                Me.validityPeriodFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValidityValue() As Integer
            Get
                Return Me.validityValueField
            End Get
            Set
                ' Meaningful on output only when ValidityValueSpecified is True.
                Me.validityValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValidityValueSpecified() As Boolean
            Get
                Return Me.validityValueFieldSpecified
            End Get
            Set
                Me.validityValueFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Verified() As String
            Get
                Return Me.verifiedField
            End Get
            Set
                ' Nothing is written as a nil Verified element. Any other string is written
                ' verbatim.
                Me.verifiedField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbClientProducts
        
        ''' <summary>
        ''' Serialized as a MortgageProducts wrapper holding one child element per product, in array
        ''' order. A Nothing array becomes a nil wrapper.
        ''' </summary>
        Private mortgageProductsField() As mbMortgageProduct
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property MortgageProducts() As mbMortgageProduct()
            Get
                ' Returns the live array, so edits to its entries change this object.
                Return Me.mortgageProductsField
            End Get
            Set
                Me.mortgageProductsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbMortgageProduct
        Inherits mbProduct
        
        ''' <summary>
        ''' Each product holds at most one illustration, reached through this reference. Members
        ''' inherited from mbProduct are serialized together with the three declared here.
        ''' </summary>
        Private illustrationField As mbIllustration
        
        Private productFilterField As mbProductFilter
        
        Private sourcedSchemesField As mbIllustrationSchemes
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Illustration() As mbIllustration
            Get
                Return Me.illustrationField
            End Get
            Set
                ' Assigning Nothing writes a nil Illustration element for this product.
                Me.illustrationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ProductFilter() As mbProductFilter
            Get
                ' Returns the stored filter object as is, with no copy.
                Return Me.productFilterField
            End Get
            Set
                Me.productFilterField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SourcedSchemes() As mbIllustrationSchemes
            Get
                Return Me.sourcedSchemesField
            End Get
            Set
                ' Replaces the sourced schemes reference outright. A Nothing value is written as a
                ' nil element.
                Me.sourcedSchemesField = value
            End Set
        End Property
    End Class
End Namespace
