' Defines plain data classes for XmlSerializer that describe parts of a mortgage sourcing record:
' the property to be mortgaged, and an applicant's doctor, landlord, bank, existing mortgage and
' finances. Each class only keeps values in private fields behind get/set properties, and no
' member validates, converts or computes anything. The classes nest by reference: the financial
' class holds an array of credit agreements and an outgoings object, and several classes reuse the
' shared Address type. Many members come in pairs with a Boolean XxxSpecified property. The
' serializer reads that flag when writing and sets it when reading, so callers must set both the
' value and its flag for the value to appear in the XML.
Imports System.Xml.Serialization


''' <summary>
''' Describes the property offered as security. XmlSerializer takes element names from the public
''' property names, so renaming a property changes the XML it reads and writes, and a document still
''' using the old name would load with that member left at its default. The Serializable attribute
''' lets field-based runtime serializers copy the private fields, including the Specified flags.
''' XmlSerializer itself works only through the public properties.
''' </summary>
<Serializable()> _
Public Class MortgageSourcingDataPropertyToBeMortgaged

    ''' <summary>
    ''' String and Address members have no Specified partner. XmlSerializer omits the element when
    ''' the reference is Nothing, and leaves the member Nothing when the element is absent on read.
    ''' </summary>
    Private typeField As String

    Private styleField As String

    Private tenureField As String

    Private addressField As Address

    ''' <summary>
    ''' This member and the other members typed by nested MortgageSourcingData types in this class
    ''' are written only while their matching Specified flag is True. Assigning a value alone is not
    ''' enough.
    ''' </summary>
    Private mainResidenceField As MortgageSourcingDataPropertyToBeMortgagedMainResidence

    ''' <summary>
    ''' Linked to MainResidence only by the naming rule XmlSerializer applies. A public Boolean
    ''' property named after a member plus "Specified" decides whether that member is emitted, and
    ''' the serializer sets it to True on read when the element is present. Renaming either property
    ''' breaks the link.
    ''' </summary>
    Private mainResidenceFieldSpecified As Boolean

    Private rightToBuyField As MortgageSourcingDataPropertyToBeMortgagedRightToBuy

    Private rightToBuyFieldSpecified As Boolean

    ''' <summary>
    ''' A Decimal cannot be Nothing, so absence is carried by RightToBuyDiscountSpecified. Reading a
    ''' document without this element gives 0 with the flag False. An explicit zero element gives 0
    ''' with the flag True, and that flag is the only way to tell the two apart.
    ''' </summary>
    Private rightToBuyDiscountField As Decimal

    Private rightToBuyDiscountFieldSpecified As Boolean

    Private nationalHouseBuildingCouncilCertificateField As String

    Private constructionWallsField As String

    Private constructionRoofField As String

    ''' <summary>
    ''' A plain Integer: any whole number in the Int32 range is stored as given, and nothing checks
    ''' that it is a plausible year or that it agrees with Age.
    ''' </summary>
    Private constructionYearField As Integer

    Private constructionYearFieldSpecified As Boolean

    ''' <summary>
    ''' SByte holds only -128 to 127, and XmlSerializer maps it to xs:byte. An incoming value such
    ''' as 130 makes deserialization throw instead of wrapping or clamping, and negative values are
    ''' accepted because nothing checks the sign.
    ''' </summary>
    Private ageField As SByte

    Private ageFieldSpecified As Boolean

    ''' <summary>
    ''' Worked case: setting PurchasePrice to 250000 while PurchasePriceSpecified stays False
    ''' produces XML with no PurchasePrice element, so the figure is silently lost on the way out.
    ''' Set the value and the flag together.
    ''' </summary>
    Private purchasePriceField As Decimal

    Private purchasePriceFieldSpecified As Boolean

    Private numberBedroomsField As SByte

    Private numberBedroomsFieldSpecified As Boolean

    ''' <summary>
    ''' Unlike the Decimal ServiceCharge beside it, GroundRent is an Integer and can hold only whole
    ''' amounts. Incoming text such as 12.50 fails to parse when the document is read.
    ''' </summary>
    Private groundRentField As Integer

    Private groundRentFieldSpecified As Boolean

    Private serviceChargeField As Decimal

    Private serviceChargeFieldSpecified As Boolean

    Private over17OccupyingField As MortgageSourcingDataPropertyToBeMortgagedOver17Occupying

    Private over17OccupyingFieldSpecified As Boolean

    ''' <summary>
    ''' A fixed-length array whose setter stores the given reference as is. The getter hands back
    ''' that same array, so changing its elements changes this object, while adding an occupant
    ''' means assigning a new, longer array.
    ''' </summary>
    Private occupantsField() As MortgageSourcingDataPropertyToBeMortgagedOccupants

    Public Property Type() As String
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As String)
            Me.typeField = value
        End Set
    End Property

    Public Property Style() As String
        Get
            Return Me.styleField
        End Get
        Set(ByVal value As String)
            Me.styleField = value
        End Set
    End Property

    Public Property Tenure() As String
        Get
            Return Me.tenureField
        End Get
        Set(ByVal value As String)
            Me.tenureField = value
        End Set
    End Property

    Public Property Address() As Address
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As Address)
            Me.addressField = value
        End Set
    End Property

    Public Property MainResidence() As MortgageSourcingDataPropertyToBeMortgagedMainResidence
        Get
            Return Me.mainResidenceField
        End Get
        Set(ByVal value As MortgageSourcingDataPropertyToBeMortgagedMainResidence)
            Me.mainResidenceField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML, so only the member it controls is written or
    ''' read. The same attribute sits on every Specified property in these classes.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MainResidenceSpecified() As Boolean
        Get
            Return Me.mainResidenceFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.mainResidenceFieldSpecified = value
        End Set
    End Property

    Public Property RightToBuy() As MortgageSourcingDataPropertyToBeMortgagedRightToBuy
        Get
            Return Me.rightToBuyField
        End Get
        Set(ByVal value As MortgageSourcingDataPropertyToBeMortgagedRightToBuy)
            Me.rightToBuyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RightToBuySpecified() As Boolean
        Get
            Return Me.rightToBuyFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rightToBuyFieldSpecified = value
        End Set
    End Property

    Public Property RightToBuyDiscount() As Decimal
        Get
            Return Me.rightToBuyDiscountField
        End Get
        Set(ByVal value As Decimal)
            Me.rightToBuyDiscountField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RightToBuyDiscountSpecified() As Boolean
        Get
            Return Me.rightToBuyDiscountFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rightToBuyDiscountFieldSpecified = value
        End Set
    End Property

    Public Property NationalHouseBuildingCouncilCertificate() As String
        Get
            Return Me.nationalHouseBuildingCouncilCertificateField
        End Get
        Set(ByVal value As String)
            Me.nationalHouseBuildingCouncilCertificateField = value
        End Set
    End Property

    Public Property ConstructionWalls() As String
        Get
            Return Me.constructionWallsField
        End Get
        Set(ByVal value As String)
            Me.constructionWallsField = value
        End Set
    End Property

    Public Property ConstructionRoof() As String
        Get
            Return Me.constructionRoofField
        End Get
        Set(ByVal value As String)
            Me.constructionRoofField = value
        End Set
    End Property

    Public Property ConstructionYear() As Integer
        Get
            Return Me.constructionYearField
        End Get
        Set(ByVal value As Integer)
            Me.constructionYearField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ConstructionYearSpecified() As Boolean
        Get
            Return Me.constructionYearFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.constructionYearFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' SByte is not a CLS type, so this public property is marked CLSCompliant(False). Every SByte
    ''' property in these classes carries the same attribute, and a new SByte property needs it too.
    ''' </summary>
    <System.CLSCompliant(False)> _
    Public Property Age() As SByte
        Get
            Return Me.ageField
        End Get
        Set(ByVal value As SByte)
            Me.ageField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AgeSpecified() As Boolean
        Get
            Return Me.ageFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.ageFieldSpecified = value
        End Set
    End Property

    Public Property PurchasePrice() As Decimal
        Get
            Return Me.purchasePriceField
        End Get
        Set(ByVal value As Decimal)
            Me.purchasePriceField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PurchasePriceSpecified() As Boolean
        Get
            Return Me.purchasePriceFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.purchasePriceFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Same SByte range as Age: at most 127 bedrooms can be stored, and a larger incoming number
    ''' makes the read fail.
    ''' </summary>
    <System.CLSCompliant(False)> _
    Public Property NumberBedrooms() As SByte
        Get
            Return Me.numberBedroomsField
        End Get
        Set(ByVal value As SByte)
            Me.numberBedroomsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NumberBedroomsSpecified() As Boolean
        Get
            Return Me.numberBedroomsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.numberBedroomsFieldSpecified = value
        End Set
    End Property

    Public Property GroundRent() As Integer
        Get
            Return Me.groundRentField
        End Get
        Set(ByVal value As Integer)
            Me.groundRentField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property GroundRentSpecified() As Boolean
        Get
            Return Me.groundRentFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.groundRentFieldSpecified = value
        End Set
    End Property

    Public Property ServiceCharge() As Decimal
        Get
            Return Me.serviceChargeField
        End Get
        Set(ByVal value As Decimal)
            Me.serviceChargeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ServiceChargeSpecified() As Boolean
        Get
            Return Me.serviceChargeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.serviceChargeFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Written only when Over17OccupyingSpecified is True. On read, a missing element leaves this
    ''' at its type's default with the flag False.
    ''' </summary>
    Public Property Over17Occupying() As MortgageSourcingDataPropertyToBeMortgagedOver17Occupying
        Get
            Return Me.over17OccupyingField
        End Get
        Set(ByVal value As MortgageSourcingDataPropertyToBeMortgagedOver17Occupying)
            Me.over17OccupyingField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property Over17OccupyingSpecified() As Boolean
        Get
            Return Me.over17OccupyingFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.over17OccupyingFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Naming an XmlElement on an array makes each entry a repeated Occupants element placed
    ''' directly inside the parent, with no wrapping collection element. While the array is Nothing,
    ''' no Occupants elements are written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Occupants")> _
    Public Property Occupants() As MortgageSourcingDataPropertyToBeMortgagedOccupants()
        Get
            Return Me.occupantsField
        End Get
        Set(ByVal value As MortgageSourcingDataPropertyToBeMortgagedOccupants())
            Me.occupantsField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds contact details for an applicant's doctor. Every member is a reference type, so each one
''' is optional in the XML simply by being Nothing, and the class needs no Specified flags.
''' </summary>
<Serializable()> _
Public Class MortgageSourcingDataApplicantDoctor

    Private nameField As String

    Private addressField As Address

    ''' <summary>
    ''' Phone and fax numbers are strings, so leading zeros, spaces and plus signs survive exactly
    ''' as entered. A numeric type would drop a leading zero.
    ''' </summary>
    Private telephoneNoField As String

    Private faxNoField As String

    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    Public Property Address() As Address
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As Address)
            Me.addressField = value
        End Set
    End Property

    Public Property TelephoneNo() As String
        Get
            Return Me.telephoneNoField
        End Get
        Set(ByVal value As String)
            Me.telephoneNoField = value
        End Set
    End Property

    Public Property FaxNo() As String
        Get
            Return Me.faxNoField
        End Get
        Set(ByVal value As String)
            Me.faxNoField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds a landlord's details for an applicant who rents. It reuses the shared Address type, like
''' the doctor, bank and property classes.
''' </summary>
<Serializable()> _
Public Class MortgageSourcingDataApplicantLandlord

    Private nameField As String

    Private contactNameField As String

    Private addressField As Address

    ''' <summary>
    ''' RentPerMonth has no Specified partner, so it is always written, as 0 when never set. A
    ''' reader cannot tell an unset rent from a rent of zero, and the Integer type allows whole
    ''' amounts only.
    ''' </summary>
    Private rentPerMonthField As Integer

    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return Me.contactNameField
        End Get
        Set(ByVal value As String)
            Me.contactNameField = value
        End Set
    End Property

    Public Property Address() As Address
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As Address)
            Me.addressField = value
        End Set
    End Property

    Public Property RentPerMonth() As Integer
        Get
            Return Me.rentPerMonthField
        End Get
        Set(ByVal value As Integer)
            Me.rentPerMonthField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds monthly spending figures, each made optional by its own Specified flag. Nothing here is
''' derived: TotalEssentialOutgoings is stored as given and is not kept in step with
''' RegularMonthlyBills or IrregularMonthlyBills, so code that changes one figure must update any
''' total itself.
''' </summary>
<Serializable()> _
Public Class MortgageSourcingDataApplicantFinancialOutgoings

    Private regularMonthlyBillsField As Decimal

    Private regularMonthlyBillsFieldSpecified As Boolean

    Private irregularMonthlyBillsField As Decimal

    Private irregularMonthlyBillsFieldSpecified As Boolean

    Private totalEssentialOutgoingsField As Decimal

    Private totalEssentialOutgoingsFieldSpecified As Boolean

    Private totalNonEssentialOutgoingsField As Decimal

    Private totalNonEssentialOutgoingsFieldSpecified As Boolean

    ''' <summary>
    ''' An Integer, unlike the Decimal figures around it, so only whole amounts fit, and a
    ''' fractional value in incoming XML makes the read fail.
    ''' </summary>
    Private maxClientAffordField As Integer

    Private maxClientAffordFieldSpecified As Boolean

    Private endofMonthIncomeField As SByte

    Private endofMonthIncomeFieldSpecified As Boolean

    Public Property RegularMonthlyBills() As Decimal
        Get
            Return Me.regularMonthlyBillsField
        End Get
        Set(ByVal value As Decimal)
            Me.regularMonthlyBillsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RegularMonthlyBillsSpecified() As Boolean
        Get
            Return Me.regularMonthlyBillsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.regularMonthlyBillsFieldSpecified = value
        End Set
    End Property

    Public Property IrregularMonthlyBills() As Decimal
        Get
            Return Me.irregularMonthlyBillsField
        End Get
        Set(ByVal value As Decimal)
            Me.irregularMonthlyBillsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property IrregularMonthlyBillsSpecified() As Boolean
        Get
            Return Me.irregularMonthlyBillsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.irregularMonthlyBillsFieldSpecified = value
        End Set
    End Property

    Public Property TotalEssentialOutgoings() As Decimal
        Get
            Return Me.totalEssentialOutgoingsField
        End Get
        Set(ByVal value As Decimal)
            Me.totalEssentialOutgoingsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TotalEssentialOutgoingsSpecified() As Boolean
        Get
            Return Me.totalEssentialOutgoingsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalEssentialOutgoingsFieldSpecified = value
        End Set
    End Property

    Public Property TotalNonEssentialOutgoings() As Decimal
        Get
            Return Me.totalNonEssentialOutgoingsField
        End Get
        Set(ByVal value As Decimal)
            Me.totalNonEssentialOutgoingsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TotalNonEssentialOutgoingsSpecified() As Boolean
        Get
            Return Me.totalNonEssentialOutgoingsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalNonEssentialOutgoingsFieldSpecified = value
        End Set
    End Property

    Public Property MaxClientAfford() As Integer
        Get
            Return Me.maxClientAffordField
        End Get
        Set(ByVal value As Integer)
            Me.maxClientAffordField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MaxClientAffordSpecified() As Boolean
        Get
            Return Me.maxClientAffordFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.maxClientAffordFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' SByte limits this to -128 through 127. Negative values are allowed, but any figure outside
    ''' that range cannot be stored and fails on read.
    ''' </summary>
    <System.CLSCompliant(False)> _
    Public Property EndofMonthIncome() As SByte
        Get
            Return Me.endofMonthIncomeField
        End Get
        Set(ByVal value As SByte)
            Me.endofMonthIncomeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EndofMonthIncomeSpecified() As Boolean
        Get
            Return Me.endofMonthIncomeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.endofMonthIncomeFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Describes one credit commitment. Instances live in the CreditAgreement array of the financial
''' class, each as a repeated CreditAgreement element, and their order in the array is the order
''' written.
''' </summary>
<Serializable()> _
Public Class MortgageSourcingDataApplicantFinancialCreditAgreement

    Private holderField As String

    ''' <summary>
    ''' Here the lender is free text, whereas the existing-mortgage class uses the Lender type for
    ''' the same idea. Data moved between the two needs an explicit conversion.
    ''' </summary>
    Private lenderField As String

    Private accountNoField As String

    Private purposeField As String

    Private balanceOutstandingField As Decimal

    Private balanceOutstandingFieldSpecified As Boolean

    Private repaidField As MortgageSourcingDataApplicantFinancialCreditAgreementRepaid

    Private repaidFieldSpecified As Boolean

    ''' <summary>
    ''' A String rather than a Date, so the text is written and read back exactly as given, with no
    ''' parsing or format check. StartDate on the existing mortgage, by contrast, is typed and
    ''' serialized as xs:date.
    ''' </summary>
    Private finalPaymentDateField As String

    Private yearsRemainingField As SByte

    Private yearsRemainingFieldSpecified As Boolean

    ''' <summary>
    ''' Years and months remaining are stored separately and never normalized. Setting
    ''' MonthsRemaining to 14 with YearsRemaining at 0 is written as is, not turned into 1 year and
    ''' 2 months.
    ''' </summary>
    Private monthsRemainingField As SByte

    Private monthsRemainingFieldSpecified As Boolean

    ''' <summary>
    ''' Free text rather than a Boolean, so any wording is kept, and readers must agree on the
    ''' values they expect.
    ''' </summary>
    Private securedField As String

    Private monthlyPaymentField As Decimal

    Private monthlyPaymentFieldSpecified As Boolean

    Public Property Holder() As String
        Get
            Return Me.holderField
        End Get
        Set(ByVal value As String)
            Me.holderField = value
        End Set
    End Property

    Public Property Lender() As String
        Get
            Return Me.lenderField
        End Get
        Set(ByVal value As String)
            Me.lenderField = value
        End Set
    End Property

    Public Property AccountNo() As String
        Get
            Return Me.accountNoField
        End Get
        Set(ByVal value As String)
            Me.accountNoField = value
        End Set
    End Property

    Public Property Purpose() As String
        Get
            Return Me.purposeField
        End Get
        Set(ByVal value As String)
            Me.purposeField = value
        End Set
    End Property

    Public Property BalanceOutstanding() As Decimal
        Get
            Return Me.balanceOutstandingField
        End Get
        Set(ByVal value As Decimal)
            Me.balanceOutstandingField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BalanceOutstandingSpecified() As Boolean
        Get
            Return Me.balanceOutstandingFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.balanceOutstandingFieldSpecified = value
        End Set
    End Property

    Public Property Repaid() As MortgageSourcingDataApplicantFinancialCreditAgreementRepaid
        Get
            Return Me.repaidField
        End Get
        Set(ByVal value As MortgageSourcingDataApplicantFinancialCreditAgreementRepaid)
            Me.repaidField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RepaidSpecified() As Boolean
        Get
            Return Me.repaidFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.repaidFieldSpecified = value
        End Set
    End Property

    Public Property FinalPaymentDate() As String
        Get
            Return Me.finalPaymentDateField
        End Get
        Set(ByVal value As String)
            Me.finalPaymentDateField = value
        End Set
    End Property

    <System.CLSCompliant(False)> _
    Public Property YearsRemaining() As SByte
        Get
            Return Me.yearsRemainingField
        End Get
        Set(ByVal value As SByte)
            Me.yearsRemainingField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property YearsRemainingSpecified() As Boolean
        Get
            Return Me.yearsRemainingFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.yearsRemainingFieldSpecified = value
        End Set
    End Property

    <System.CLSCompliant(False)> _
    Public Property MonthsRemaining() As SByte
        Get
            Return Me.monthsRemainingField
        End Get
        Set(ByVal value As SByte)
            Me.monthsRemainingField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MonthsRemainingSpecified() As Boolean
        Get
            Return Me.monthsRemainingFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.monthsRemainingFieldSpecified = value
        End Set
    End Property

    Public Property Secured() As String
        Get
            Return Me.securedField
        End Get
        Set(ByVal value As String)
            Me.securedField = value
        End Set
    End Property

    Public Property MonthlyPayment() As Decimal
        Get
            Return Me.monthlyPaymentField
        End Get
        Set(ByVal value As Decimal)
            Me.monthlyPaymentField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MonthlyPaymentSpecified() As Boolean
        Get
            Return Me.monthlyPaymentFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.monthlyPaymentFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Gathers an applicant's credit position: counts and totals as optional values, an array of credit
''' agreements, and a nested outgoings object. Nothing in the class ties these parts to one another.
''' </summary>
<Serializable()> _
Public Class MortgageSourcingDataApplicantFinancial

    Private creditCardsHeldField As String

    ''' <summary>
    ''' Stored apart from CreditCardsHeld with no check between them. The text and the count can
    ''' disagree, and the count is limited to the SByte range of -128 to 127.
    ''' </summary>
    Private creditCardsNoField As SByte

    Private creditCardsNoFieldSpecified As Boolean

    ''' <summary>
    ''' Stored as supplied, not summed from the CreditAgreement monthly payments or from the
    ''' Outgoings figures.
    ''' </summary>
    Private totalMonthlyOutgoingsField As Decimal

    Private totalMonthlyOutgoingsFieldSpecified As Boolean

    Private chequeGuaranteeCardField As MortgageSourcingDataApplicantFinancialChequeGuaranteeCard

    Private chequeGuaranteeCardFieldSpecified As Boolean

    Private previousCreditProblemsField As MortgageSourcingDataApplicantFinancialPreviousCreditProblems

    Private previousCreditProblemsFieldSpecified As Boolean

    Private creditAgreementField() As MortgageSourcingDataApplicantFinancialCreditAgreement

    ''' <summary>
    ''' Omitted from the XML while Nothing. A caller must assign a new outgoings object before
    ''' reaching through it, or an access such as Outgoings.RegularMonthlyBills throws
    ''' NullReferenceException.
    ''' </summary>
    Private outgoingsField As MortgageSourcingDataApplicantFinancialOutgoings

    Public Property CreditCardsHeld() As String
        Get
            Return Me.creditCardsHeldField
        End Get
        Set(ByVal value As String)
            Me.creditCardsHeldField = value
        End Set
    End Property

    <System.CLSCompliant(False)> _
    Public Property CreditCardsNo() As SByte
        Get
            Return Me.creditCardsNoField
        End Get
        Set(ByVal value As SByte)
            Me.creditCardsNoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CreditCardsNoSpecified() As Boolean
        Get
            Return Me.creditCardsNoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.creditCardsNoFieldSpecified = value
        End Set
    End Property

    Public Property TotalMonthlyOutgoings() As Decimal
        Get
            Return Me.totalMonthlyOutgoingsField
        End Get
        Set(ByVal value As Decimal)
            Me.totalMonthlyOutgoingsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TotalMonthlyOutgoingsSpecified() As Boolean
        Get
            Return Me.totalMonthlyOutgoingsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalMonthlyOutgoingsFieldSpecified = value
        End Set
    End Property

    Public Property ChequeGuaranteeCard() As MortgageSourcingDataApplicantFinancialChequeGuaranteeCard
        Get
            Return Me.chequeGuaranteeCardField
        End Get
        Set(ByVal value As MortgageSourcingDataApplicantFinancialChequeGuaranteeCard)
            Me.chequeGuaranteeCardField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ChequeGuaranteeCardSpecified() As Boolean
        Get
            Return Me.chequeGuaranteeCardFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.chequeGuaranteeCardFieldSpecified = value
        End Set
    End Property

    Public Property PreviousCreditProblems() As MortgageSourcingDataApplicantFinancialPreviousCreditProblems
        Get
            Return Me.previousCreditProblemsField
        End Get
        Set(ByVal value As MortgageSourcingDataApplicantFinancialPreviousCreditProblems)
            Me.previousCreditProblemsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PreviousCreditProblemsSpecified() As Boolean
        Get
            Return Me.previousCreditProblemsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.previousCreditProblemsFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Like Occupants, each agreement is written as a repeated CreditAgreement element with no
    ''' wrapper, and a Nothing array writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("CreditAgreement")> _
    Public Property CreditAgreement() As MortgageSourcingDataApplicantFinancialCreditAgreement()
        Get
            Return Me.creditAgreementField
        End Get
        Set(ByVal value As MortgageSourcingDataApplicantFinancialCreditAgreement())
            Me.creditAgreementField = value
        End Set
    End Property

    Public Property Outgoings() As MortgageSourcingDataApplicantFinancialOutgoings
        Get
            Return Me.outgoingsField
        End Get
        Set(ByVal value As MortgageSourcingDataApplicantFinancialOutgoings)
            Me.outgoingsField = value
        End Set
    End Property
End Class

''' <summary>
''' Describes the applicant's current mortgage. Its date, amounts, penalty figures and the two
''' nested selections are each optional through a Specified flag, while lender, contact, account and
''' penalty text are omitted when Nothing.
''' </summary>
<Serializable()> _
Public Class MortgageSourcingDataApplicantExistingMortgage

    ''' <summary>
    ''' The property and its type share the name Lender, which Visual Basic resolves from context.
    ''' Inside this class, an unqualified Lender in a type position still refers to the type.
    ''' </summary>
    Private lenderField As Lender

    Private contactNameField As String

    Private accountNoField As String

    ''' <summary>
    ''' Date defaults to Date.MinValue. Without StartDateSpecified, an unset start date would be
    ''' written as that minimum value instead of being left out.
    ''' </summary>
    Private startDateField As Date

    Private startDateFieldSpecified As Boolean

    Private amountField As Decimal

    Private amountFieldSpecified As Boolean

    Private balanceOutstandingField As Decimal

    Private balanceOutstandingFieldSpecified As Boolean

    Private monthlyPaymentField As Decimal

    Private monthlyPaymentFieldSpecified As Boolean

    ''' <summary>
    ''' TransferPenalties is text and TransferPenaltyAmount is a separate optional Decimal. Nothing
    ''' links the two, so a penalty described in words may have no amount, or the reverse.
    ''' </summary>
    Private transferPenaltiesField As String

    Private transferPenaltyAmountField As Decimal

    Private transferPenaltyAmountFieldSpecified As Boolean

    Private customerPayPenaltiesField As MortgageSourcingDataApplicantExistingMortgageCustomerPayPenalties

    Private customerPayPenaltiesFieldSpecified As Boolean

    Private portableMortgageField As MortgageSourcingDataApplicantExistingMortgagePortableMortgage

    Private portableMortgageFieldSpecified As Boolean

    Public Property Lender() As Lender
        Get
            Return Me.lenderField
        End Get
        Set(ByVal value As Lender)
            Me.lenderField = value
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return Me.contactNameField
        End Get
        Set(ByVal value As String)
            Me.contactNameField = value
        End Set
    End Property

    Public Property AccountNo() As String
        Get
            Return Me.accountNoField
        End Get
        Set(ByVal value As String)
            Me.accountNoField = value
        End Set
    End Property

    ''' <summary>
    ''' DataType "date" makes the serializer write only the calendar part in yyyy-MM-dd form. Any
    ''' time of day set on StartDate is dropped on output and comes back as midnight on read.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property StartDate() As Date
        Get
            Return Me.startDateField
        End Get
        Set(ByVal value As Date)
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

    Public Property Amount() As Decimal
        Get
            Return Me.amountField
        End Get
        Set(ByVal value As Decimal)
            Me.amountField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AmountSpecified() As Boolean
        Get
            Return Me.amountFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.amountFieldSpecified = value
        End Set
    End Property

    Public Property BalanceOutstanding() As Decimal
        Get
            Return Me.balanceOutstandingField
        End Get
        Set(ByVal value As Decimal)
            Me.balanceOutstandingField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BalanceOutstandingSpecified() As Boolean
        Get
            Return Me.balanceOutstandingFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.balanceOutstandingFieldSpecified = value
        End Set
    End Property

    Public Property MonthlyPayment() As Decimal
        Get
            Return Me.monthlyPaymentField
        End Get
        Set(ByVal value As Decimal)
            Me.monthlyPaymentField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MonthlyPaymentSpecified() As Boolean
        Get
            Return Me.monthlyPaymentFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.monthlyPaymentFieldSpecified = value
        End Set
    End Property

    Public Property TransferPenalties() As String
        Get
            Return Me.transferPenaltiesField
        End Get
        Set(ByVal value As String)
            Me.transferPenaltiesField = value
        End Set
    End Property

    Public Property TransferPenaltyAmount() As Decimal
        Get
            Return Me.transferPenaltyAmountField
        End Get
        Set(ByVal value As Decimal)
            Me.transferPenaltyAmountField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TransferPenaltyAmountSpecified() As Boolean
        Get
            Return Me.transferPenaltyAmountFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.transferPenaltyAmountFieldSpecified = value
        End Set
    End Property

    Public Property CustomerPayPenalties() As MortgageSourcingDataApplicantExistingMortgageCustomerPayPenalties
        Get
            Return Me.customerPayPenaltiesField
        End Get
        Set(ByVal value As MortgageSourcingDataApplicantExistingMortgageCustomerPayPenalties)
            Me.customerPayPenaltiesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CustomerPayPenaltiesSpecified() As Boolean
        Get
            Return Me.customerPayPenaltiesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.customerPayPenaltiesFieldSpecified = value
        End Set
    End Property

    Public Property PortableMortgage() As MortgageSourcingDataApplicantExistingMortgagePortableMortgage
        Get
            Return Me.portableMortgageField
        End Get
        Set(ByVal value As MortgageSourcingDataApplicantExistingMortgagePortableMortgage)
            Me.portableMortgageField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PortableMortgageSpecified() As Boolean
        Get
            Return Me.portableMortgageFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.portableMortgageFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Holds the applicant's bank account details. The text members are optional by being Nothing, and
''' the two SByte durations each have their own Specified flag.
''' </summary>
<Serializable()> _
Public Class MortgageSourcingDataApplicantBank

    Private nameField As String

    Private addressField As Address

    Private telephoneNoField As String

    Private faxNoField As String

    Private accountNameField As String

    ''' <summary>
    ''' Account number and sort code are strings, so leading zeros, dashes and spaces are kept
    ''' exactly as entered, and no format or checksum is verified.
    ''' </summary>
    Private accountNoField As String

    Private sortCodeField As String

    ''' <summary>
    ''' Years and months held are independent SByte values, each in the range -128 to 127. They are
    ''' not normalized, so 18 months stays 0 years and 18 months.
    ''' </summary>
    Private yearsAccountHeldField As SByte

    Private yearsAccountHeldFieldSpecified As Boolean

    Private monthsAccountHeldField As SByte

    Private monthsAccountHeldFieldSpecified As Boolean

    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    Public Property Address() As Address
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As Address)
            Me.addressField = value
        End Set
    End Property

    Public Property TelephoneNo() As String
        Get
            Return Me.telephoneNoField
        End Get
        Set(ByVal value As String)
            Me.telephoneNoField = value
        End Set
    End Property

    Public Property FaxNo() As String
        Get
            Return Me.faxNoField
        End Get
        Set(ByVal value As String)
            Me.faxNoField = value
        End Set
    End Property

    Public Property AccountName() As String
        Get
            Return Me.accountNameField
        End Get
        Set(ByVal value As String)
            Me.accountNameField = value
        End Set
    End Property

    Public Property AccountNo() As String
        Get
            Return Me.accountNoField
        End Get
        Set(ByVal value As String)
            Me.accountNoField = value
        End Set
    End Property

    Public Property SortCode() As String
        Get
            Return Me.sortCodeField
        End Get
        Set(ByVal value As String)
            Me.sortCodeField = value
        End Set
    End Property

    ''' <summary>
    ''' Read together with MonthsAccountHeld to give the account's age. Each is written only when
    ''' its own flag is set, so one can appear without the other.
    ''' </summary>
    <System.CLSCompliant(False)> _
    Public Property YearsAccountHeld() As SByte
        Get
            Return Me.yearsAccountHeldField
        End Get
        Set(ByVal value As SByte)
            Me.yearsAccountHeldField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property YearsAccountHeldSpecified() As Boolean
        Get
            Return Me.yearsAccountHeldFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.yearsAccountHeldFieldSpecified = value
        End Set
    End Property

    <System.CLSCompliant(False)> _
    Public Property MonthsAccountHeld() As SByte
        Get
            Return Me.monthsAccountHeldField
        End Get
        Set(ByVal value As SByte)
            Me.monthsAccountHeldField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MonthsAccountHeldSpecified() As Boolean
        Get
            Return Me.monthsAccountHeldFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.monthsAccountHeldFieldSpecified = value
        End Set
    End Property
End Class
