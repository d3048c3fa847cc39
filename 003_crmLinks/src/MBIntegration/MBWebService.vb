' Describes a product-search filter as a tree of XML-serializable objects: mbProductFilter is the
' root, and its Credit member holds an mbFilterCredit that groups four credit-history sub-filters
' (mbFilterArrears, mbFilterBankruptcy, mbFilterCCJ and mbFilterIVA). No member computes anything;
' each getter returns one private field and each setter stores one, with no checks. Every
' value-typed member is paired with an XmlIgnore'd ...Specified flag. XmlSerializer reads that
' flag to decide whether to write the element, and sets it when it reads the element back.
' Reference-typed and Nullable(Of Date) members carry IsNullable:=True, so Nothing is written as
' an explicit xsi:nil element instead of being left out. A value reaches the XML only when its
' flag is also True, so code that fills a filter has to set both.
Namespace MBIntegration


''' <summary>
''' XmlType qualifies this type and its child elements with the given XML namespace. A reader that
''' expects a different namespace will not match the elements and will leave the members at their
''' defaults, so this string must match the other side exactly. Serializable lets runtime formatters
''' copy the private fields. DebuggerStepThrough makes the debugger step over these accessors.
''' DesignerCategory("code") makes the IDE open the class as code rather than in a designer. The
''' same attribute set appears on each class in this namespace.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082")> _
Public Class mbProductFilter

    ''' <summary>
    ''' Backing store for Adverse. A Boolean starts False, so a fresh object and one read from XML
    ''' with an explicit False hold the same value here; only the paired flag on the next field
    ''' tells them apart.
    ''' </summary>
    Private adverseField As Boolean

    ''' <summary>
    ''' On reading, XmlSerializer sets this True when an Adverse element is present. On writing,
    ''' False suppresses the element whatever Adverse holds. For example, Adverse = True with this
    ''' flag False produces no Adverse element at all.
    ''' </summary>
    Private adverseFieldSpecified As Boolean

    Private buyToLetField As Boolean

    Private buyToLetFieldSpecified As Boolean

    ''' <summary>
    ''' Has no paired flag because String is a reference type. Its presence in the XML depends only
    ''' on the value, and because of IsNullable a Nothing value is written as a nil element rather
    ''' than omitted.
    ''' </summary>
    Private countryField As String

    ''' <summary>
    ''' Holds the nested credit sub-filter. Nothing in this class creates one, so it stays Nothing
    ''' until assigned. Code that reaches through Credit to Arrears or the other sub-filters must
    ''' check for Nothing first.
    ''' </summary>
    Private creditField As mbFilterCredit

    ''' <summary>
    ''' Integer, default 0. Without the paired flag, an unset value could not be told apart from a
    ''' deliberate 0.
    ''' </summary>
    Private depositEquityField As Integer

    Private depositEquityFieldSpecified As Boolean

    ''' <summary>
    ''' An enum-typed field starts at the enum's zero value. While the paired flag is False that
    ''' value is not written, so an unset choice does not go out as whichever member has value zero.
    ''' </summary>
    Private depositSourceField As mbEnum_PropertyDepositSource

    Private depositSourceFieldSpecified As Boolean

    Private includeLifetimeField As Boolean

    Private includeLifetimeFieldSpecified As Boolean

    ''' <summary>
    ''' No paired flag and marked IsNullable on its property, so this is a reference or nullable
    ''' type that is written as nil when Nothing.
    ''' </summary>
    Private initialRateTypeField As mbFilterInitialRateType

    ''' <summary>
    ''' Double. XmlSerializer writes it in culture-invariant form, so 80.5 is sent as "80.5" even on
    ''' a machine whose locale uses a decimal comma.
    ''' </summary>
    Private lTVField As Double

    Private lTVFieldSpecified As Boolean

    ''' <summary>
    ''' Plain string, passed through unchanged. No code here parses or checks its content or format.
    ''' </summary>
    Private lenderGroupListField As String

    ''' <summary>
    ''' String with no paired flag. Nothing is written as a nil element, while an empty string is
    ''' written as an empty element, and the two read back differently.
    ''' </summary>
    Private lenderGroupNameField As String

    ''' <summary>
    ''' Integer, paired with the flag on the next field. A value of 0 with the flag True is sent;
    ''' any value with the flag False is not.
    ''' </summary>
    Private lenderGroupNoField As Integer

    Private lenderGroupNoFieldSpecified As Boolean

    ''' <summary>
    ''' Holds whole numbers up to Integer.MaxValue (2,147,483,647). A larger Long or Decimal
    ''' assigned by a caller fails in the caller's conversion with an OverflowException, not in this
    ''' class.
    ''' </summary>
    Private loanAmountField As Integer

    Private loanAmountFieldSpecified As Boolean

    ''' <summary>
    ''' Integer with its own flag. No unit or range is enforced here, and negative values are stored
    ''' and sent as given.
    ''' </summary>
    Private loanTermField As Integer

    Private loanTermFieldSpecified As Boolean

    ''' <summary>
    ''' Nested object with no paired flag. Left as Nothing, it is written as a nil element because
    ''' its property is IsNullable.
    ''' </summary>
    Private productAttributesField As mbFilterProductAttributes

    ''' <summary>
    ''' Enum value that only reaches the XML when ProductChannelSpecified is True.
    ''' </summary>
    Private productChannelField As mbEnum_ProductChannel

    Private productChannelFieldSpecified As Boolean

    ''' <summary>
    ''' Nested property sub-filter. It is Nothing until assigned and is written as nil while
    ''' Nothing.
    ''' </summary>
    Private propertyDetailsField As mbFilterPropertyDetails

    ''' <summary>
    ''' Integer paired with its flag. No relation to LoanAmount or LTV is checked or derived here;
    ''' each is stored and sent independently.
    ''' </summary>
    Private purchasePriceField As Integer

    Private purchasePriceFieldSpecified As Boolean

    ''' <summary>
    ''' Enum with a paired flag, following the same omit-unless-flagged rule as the other enum
    ''' fields.
    ''' </summary>
    Private purchaseTypeField As mbEnum_PurchaseType

    Private purchaseTypeFieldSpecified As Boolean

    ''' <summary>
    ''' Enum with a paired flag. The two month fields below are sent independently of this one;
    ''' setting them does not set this flag.
    ''' </summary>
    Private rateControlField As mbEnum_RateControl

    Private rateControlFieldSpecified As Boolean

    ''' <summary>
    ''' Lower month bound, stored as given. No code compares it with the upper bound, so a From of
    ''' 24 and a To of 12 are both accepted and sent.
    ''' </summary>
    Private rateControlFromMonthField As Integer

    Private rateControlFromMonthFieldSpecified As Boolean

    ''' <summary>
    ''' Upper month bound. It has its own flag, so it can be sent without the lower bound, or the
    ''' lower bound without it.
    ''' </summary>
    Private rateControlToMonthField As Integer

    Private rateControlToMonthFieldSpecified As Boolean

    ''' <summary>
    ''' Nested remortgage sub-filter, Nothing until assigned and written as nil while Nothing.
    ''' </summary>
    Private remortgageField As mbFilterRemortgage

    ''' <summary>
    ''' Enum paired with a flag. It is independent of RepaymentVehicle below; nothing here ties one
    ''' value to the other.
    ''' </summary>
    Private repaymentBasisField As mbEnum_RepaymentBasis

    Private repaymentBasisFieldSpecified As Boolean

    ''' <summary>
    ''' Enum paired with a flag, sent only when RepaymentVehicleSpecified is True.
    ''' </summary>
    Private repaymentVehicleField As mbEnum_RepaymentVehicle

    Private repaymentVehicleFieldSpecified As Boolean

    ''' <summary>
    ''' Enum paired with a flag. No code in these classes reads this value to decide which other
    ''' members to send.
    ''' </summary>
    Private searchByField As mbEnum_SearchBy

    Private searchByFieldSpecified As Boolean

    ''' <summary>
    ''' Boolean paired with a flag. Setting the percentage or value fields below does not change it
    ''' or its flag.
    ''' </summary>
    Private sharedOwnershipField As Boolean

    Private sharedOwnershipFieldSpecified As Boolean

    ''' <summary>
    ''' Whole-number Integer, so fractional percentages cannot be held. No range check is made: 150
    ''' or -5 is stored and sent as given.
    ''' </summary>
    Private sharedOwnershipPercentageField As Integer

    Private sharedOwnershipPercentageFieldSpecified As Boolean

    ''' <summary>
    ''' Stored separately from the percentage. Nothing here derives one from the other or keeps the
    ''' two consistent.
    ''' </summary>
    Private sharedOwnershipValueField As Integer

    Private sharedOwnershipValueFieldSpecified As Boolean

    ''' <summary>
    ''' Integer paired with a flag. No check against LoanAmount is made, so a value larger than
    ''' LoanAmount is accepted.
    ''' </summary>
    Private splitLoanInterestOnlyAmountField As Integer

    Private splitLoanInterestOnlyAmountFieldSpecified As Boolean

    ''' <summary>
    ''' Integer paired with a flag. It is sent independently of the amount above.
    ''' </summary>
    Private splitLoanInterestOnlyTermField As Integer

    Private splitLoanInterestOnlyTermFieldSpecified As Boolean

    ''' <summary>
    ''' Integer paired with a flag, like the other value fields.
    ''' </summary>
    Private version_ReadonlyField As Integer

    Private version_ReadonlyFieldSpecified As Boolean

    '''<remarks/>
    Public Property Adverse() As Boolean
        Get
            ' Pure pass-through. The setter below does not touch AdverseSpecified, so assigning
            ' Adverse = True on its own still leaves the element out of the XML.
            Return Me.adverseField
        End Get
        Set(ByVal value As Boolean)
            Me.adverseField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AdverseSpecified() As Boolean
        Get
            ' XmlIgnore stops the flag itself from being written as an element. XmlSerializer
            ' links it to Adverse by the name pattern member name plus "Specified", so renaming
            ' either property breaks the pairing silently.
            Return Me.adverseFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.adverseFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property BuyToLet() As Boolean
        Get
            Return Me.buyToLetField
        End Get
        Set(ByVal value As Boolean)
            Me.buyToLetField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BuyToLetSpecified() As Boolean
        Get
            Return Me.buyToLetFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.buyToLetFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Country() As String
        Get
            ' Because of IsNullable, Nothing is written as <Country xsi:nil="true" /> and read
            ' back as Nothing. An empty string is written as <Country /> and read back as an empty
            ' string.
            Return Me.countryField
        End Get
        Set(ByVal value As String)
            Me.countryField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Credit() As mbFilterCredit
        Get
            ' Returns the stored instance itself, not a copy, so changes made through the returned
            ' object are seen by this filter and by its serialized output.
            Return Me.creditField
        End Get
        Set(ByVal value As mbFilterCredit)
            ' Replaces the whole sub-filter. Any sub-filter values set on the previous instance
            ' are no longer reachable from this filter.
            Me.creditField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DepositEquity() As Integer
        Get
            Return Me.depositEquityField
        End Get
        Set(ByVal value As Integer)
            Me.depositEquityField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property DepositEquitySpecified() As Boolean
        Get
            Return Me.depositEquityFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.depositEquityFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property DepositSource() As mbEnum_PropertyDepositSource
        Get
            Return Me.depositSourceField
        End Get
        Set(ByVal value As mbEnum_PropertyDepositSource)
            Me.depositSourceField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property DepositSourceSpecified() As Boolean
        Get
            Return Me.depositSourceFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.depositSourceFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property IncludeLifetime() As Boolean
        Get
            Return Me.includeLifetimeField
        End Get
        Set(ByVal value As Boolean)
            Me.includeLifetimeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property IncludeLifetimeSpecified() As Boolean
        Get
            Return Me.includeLifetimeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.includeLifetimeFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property InitialRateType() As mbFilterInitialRateType
        Get
            ' Returns whatever was last stored. It is Nothing on a fresh object and written as nil
            ' in that case.
            Return Me.initialRateTypeField
        End Get
        Set(ByVal value As mbFilterInitialRateType)
            Me.initialRateTypeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property LTV() As Double
        Get
            ' Returned exactly as stored, with no rounding. For example, 80.5 stays 80.5.
            Return Me.lTVField
        End Get
        Set(ByVal value As Double)
            Me.lTVField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property LTVSpecified() As Boolean
        Get
            ' Worked case: after LTV = 75 and LTVSpecified = True, the XML contains an LTV element
            ' with 75. With the flag left False, the element is omitted and the other side sees no
            ' LTV value at all.
            Return Me.lTVFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.lTVFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property LenderGroupList() As String
        Get
            Return Me.lenderGroupListField
        End Get
        Set(ByVal value As String)
            Me.lenderGroupListField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property LenderGroupName() As String
        Get
            Return Me.lenderGroupNameField
        End Get
        Set(ByVal value As String)
            Me.lenderGroupNameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property LenderGroupNo() As Integer
        Get
            Return Me.lenderGroupNoField
        End Get
        Set(ByVal value As Integer)
            Me.lenderGroupNoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property LenderGroupNoSpecified() As Boolean
        Get
            Return Me.lenderGroupNoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.lenderGroupNoFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property LoanAmount() As Integer
        Get
            ' Worked case: after LoanAmount = 150000 and LoanAmountSpecified = True, an element
            ' with text 150000 is written. Reading that XML back sets both LoanAmount and
            ' LoanAmountSpecified.
            Return Me.loanAmountField
        End Get
        Set(ByVal value As Integer)
            Me.loanAmountField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property LoanAmountSpecified() As Boolean
        Get
            ' After deserializing XML that has no LoanAmount element, this returns False and
            ' LoanAmount is 0. Check this flag before treating 0 as a real amount.
            Return Me.loanAmountFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.loanAmountFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property LoanTerm() As Integer
        Get
            Return Me.loanTermField
        End Get
        Set(ByVal value As Integer)
            Me.loanTermField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property LoanTermSpecified() As Boolean
        Get
            Return Me.loanTermFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.loanTermFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ProductAttributes() As mbFilterProductAttributes
        Get
            Return Me.productAttributesField
        End Get
        Set(ByVal value As mbFilterProductAttributes)
            Me.productAttributesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ProductChannel() As mbEnum_ProductChannel
        Get
            ' The enum value is returned as stored. Any value cast from an Integer is kept here,
            ' even one that matches no named member.
            Return Me.productChannelField
        End Get
        Set(ByVal value As mbEnum_ProductChannel)
            Me.productChannelField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ProductChannelSpecified() As Boolean
        Get
            Return Me.productChannelFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.productChannelFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property PropertyDetails() As mbFilterPropertyDetails
        Get
            Return Me.propertyDetailsField
        End Get
        Set(ByVal value As mbFilterPropertyDetails)
            Me.propertyDetailsField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PurchasePrice() As Integer
        Get
            Return Me.purchasePriceField
        End Get
        Set(ByVal value As Integer)
            Me.purchasePriceField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PurchasePriceSpecified() As Boolean
        Get
            Return Me.purchasePriceFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.purchasePriceFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property PurchaseType() As mbEnum_PurchaseType
        Get
            Return Me.purchaseTypeField
        End Get
        Set(ByVal value As mbEnum_PurchaseType)
            Me.purchaseTypeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PurchaseTypeSpecified() As Boolean
        Get
            Return Me.purchaseTypeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.purchaseTypeFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property RateControl() As mbEnum_RateControl
        Get
            Return Me.rateControlField
        End Get
        Set(ByVal value As mbEnum_RateControl)
            Me.rateControlField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RateControlSpecified() As Boolean
        Get
            Return Me.rateControlFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rateControlFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property RateControlFromMonth() As Integer
        Get
            ' Returned as stored. It is only meaningful to the XML when
            ' RateControlFromMonthSpecified is True.
            Return Me.rateControlFromMonthField
        End Get
        Set(ByVal value As Integer)
            Me.rateControlFromMonthField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RateControlFromMonthSpecified() As Boolean
        Get
            Return Me.rateControlFromMonthFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rateControlFromMonthFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property RateControlToMonth() As Integer
        Get
            ' Returned as stored, with no check against RateControlFromMonth.
            Return Me.rateControlToMonthField
        End Get
        Set(ByVal value As Integer)
            Me.rateControlToMonthField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RateControlToMonthSpecified() As Boolean
        Get
            Return Me.rateControlToMonthFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rateControlToMonthFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Remortgage() As mbFilterRemortgage
        Get
            ' Same instance as was assigned. It is written as nil while Nothing.
            Return Me.remortgageField
        End Get
        Set(ByVal value As mbFilterRemortgage)
            Me.remortgageField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RepaymentBasis() As mbEnum_RepaymentBasis
        Get
            Return Me.repaymentBasisField
        End Get
        Set(ByVal value As mbEnum_RepaymentBasis)
            Me.repaymentBasisField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RepaymentBasisSpecified() As Boolean
        Get
            Return Me.repaymentBasisFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.repaymentBasisFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property RepaymentVehicle() As mbEnum_RepaymentVehicle
        Get
            Return Me.repaymentVehicleField
        End Get
        Set(ByVal value As mbEnum_RepaymentVehicle)
            Me.repaymentVehicleField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RepaymentVehicleSpecified() As Boolean
        Get
            Return Me.repaymentVehicleFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.repaymentVehicleFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property SearchBy() As mbEnum_SearchBy
        Get
            ' Returned as stored. It is sent only when SearchBySpecified is True.
            Return Me.searchByField
        End Get
        Set(ByVal value As mbEnum_SearchBy)
            Me.searchByField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SearchBySpecified() As Boolean
        Get
            Return Me.searchByFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.searchByFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property SharedOwnership() As Boolean
        Get
            Return Me.sharedOwnershipField
        End Get
        Set(ByVal value As Boolean)
            Me.sharedOwnershipField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SharedOwnershipSpecified() As Boolean
        Get
            Return Me.sharedOwnershipFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.sharedOwnershipFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property SharedOwnershipPercentage() As Integer
        Get
            ' Returned unchanged. Whole numbers only, with no range limit applied.
            Return Me.sharedOwnershipPercentageField
        End Get
        Set(ByVal value As Integer)
            Me.sharedOwnershipPercentageField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SharedOwnershipPercentageSpecified() As Boolean
        Get
            Return Me.sharedOwnershipPercentageFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.sharedOwnershipPercentageFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property SharedOwnershipValue() As Integer
        Get
            Return Me.sharedOwnershipValueField
        End Get
        Set(ByVal value As Integer)
            Me.sharedOwnershipValueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SharedOwnershipValueSpecified() As Boolean
        Get
            Return Me.sharedOwnershipValueFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.sharedOwnershipValueFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property SplitLoanInterestOnlyAmount() As Integer
        Get
            ' Returned unchanged. It is sent only while its flag is True.
            Return Me.splitLoanInterestOnlyAmountField
        End Get
        Set(ByVal value As Integer)
            Me.splitLoanInterestOnlyAmountField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SplitLoanInterestOnlyAmountSpecified() As Boolean
        Get
            Return Me.splitLoanInterestOnlyAmountFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.splitLoanInterestOnlyAmountFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property SplitLoanInterestOnlyTerm() As Integer
        Get
            Return Me.splitLoanInterestOnlyTermField
        End Get
        Set(ByVal value As Integer)
            Me.splitLoanInterestOnlyTermField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SplitLoanInterestOnlyTermSpecified() As Boolean
        Get
            Return Me.splitLoanInterestOnlyTermFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.splitLoanInterestOnlyTermFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property Version_Readonly() As Integer
        Get
            ' Despite the name, this property has a public setter. It is written to the XML like
            ' the others whenever its flag is True.
            Return Me.version_ReadonlyField
        End Get
        Set(ByVal value As Integer)
            Me.version_ReadonlyField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property Version_ReadonlySpecified() As Boolean
        Get
            ' Same pairing rule as the other flags: XmlSerializer sets it on reading, and on
            ' writing it decides whether Version_Readonly is emitted.
            Return Me.version_ReadonlyFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.version_ReadonlyFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082")> _
Public Class mbFilterCredit

    ''' <summary>
    ''' All four members are reference types with no paired flags. A fresh mbFilterCredit has all
    ''' four as Nothing and serializes them as four nil elements. Each sub-filter must be assigned
    ''' before its own members can be set.
    ''' </summary>
    Private arrearsField As mbFilterArrears

    Private bankruptcyField As mbFilterBankruptcy

    Private cCJField As mbFilterCCJ

    Private iVAField As mbFilterIVA

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Arrears() As mbFilterArrears
        Get
            ' Returns the stored arrears sub-filter, or Nothing if none was assigned.
            Return Me.arrearsField
        End Get
        Set(ByVal value As mbFilterArrears)
            Me.arrearsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Bankruptcy() As mbFilterBankruptcy
        Get
            ' Returns the stored bankruptcy sub-filter, or Nothing if none was assigned.
            Return Me.bankruptcyField
        End Get
        Set(ByVal value As mbFilterBankruptcy)
            Me.bankruptcyField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCJ() As mbFilterCCJ
        Get
            ' Returns the stored sub-filter. A caller reading Credit.CCJ must check both Credit
            ' and CCJ for Nothing.
            Return Me.cCJField
        End Get
        Set(ByVal value As mbFilterCCJ)
            Me.cCJField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property IVA() As mbFilterIVA
        Get
            ' Returns the stored sub-filter, or Nothing if none was assigned.
            Return Me.iVAField
        End Get
        Set(ByVal value As mbFilterIVA)
            Me.iVAField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082")> _
Public Class mbFilterArrears

    ''' <summary>
    ''' Every field here is a value type or Nullable(Of Date), so each has a paired flag. The dates
    ''' also carry IsNullable on their properties, which gives them three possible XML states
    ''' instead of two.
    ''' </summary>
    Private allSettledField As Boolean

    Private allSettledFieldSpecified As Boolean

    ''' <summary>
    ''' Integer paired with a flag. It is stored independently of the counts and totals below.
    ''' </summary>
    Private mostRecentAmountField As Integer

    Private mostRecentAmountFieldSpecified As Boolean

    ''' <summary>
    ''' Three states on writing: flag False means the element is omitted; flag True with Nothing
    ''' writes a nil element; flag True with a date writes that date as xs:dateTime text.
    ''' </summary>
    Private mostRecentDateField As System.Nullable(Of Date)

    Private mostRecentDateFieldSpecified As Boolean

    ''' <summary>
    ''' Follows the same three-state rule as the date above. No check orders it relative to
    ''' MostRecentDate.
    ''' </summary>
    Private mostRecentSettlementDateField As System.Nullable(Of Date)

    Private mostRecentSettlementDateFieldSpecified As Boolean

    ''' <summary>
    ''' Integer paired with a flag. Nothing here counts or derives it from other fields.
    ''' </summary>
    Private numberOfTimesField As Integer

    Private numberOfTimesFieldSpecified As Boolean

    ''' <summary>
    ''' Integer paired with a flag. It is not summed from other fields and is not compared with the
    ''' twelve-month total.
    ''' </summary>
    Private totalLastThreeMonthsField As Integer

    Private totalLastThreeMonthsFieldSpecified As Boolean

    ''' <summary>
    ''' Stored separately from the three-month total. Nothing keeps this at least as large as that
    ''' one.
    ''' </summary>
    Private totalLastTwelveMonthsField As Integer

    Private totalLastTwelveMonthsFieldSpecified As Boolean

    '''<remarks/>
    Public Property AllSettled() As Boolean
        Get
            ' Returned as stored. It is sent only when AllSettledSpecified is True.
            Return Me.allSettledField
        End Get
        Set(ByVal value As Boolean)
            Me.allSettledField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AllSettledSpecified() As Boolean
        Get
            Return Me.allSettledFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.allSettledFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property MostRecentAmount() As Integer
        Get
            Return Me.mostRecentAmountField
        End Get
        Set(ByVal value As Integer)
            Me.mostRecentAmountField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MostRecentAmountSpecified() As Boolean
        Get
            Return Me.mostRecentAmountFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.mostRecentAmountFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property MostRecentDate() As System.Nullable(Of Date)
        Get
            ' May return Nothing even when MostRecentDateSpecified is True, namely after reading a
            ' nil element. Check HasValue before reading Value.
            Return Me.mostRecentDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.mostRecentDateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MostRecentDateSpecified() As Boolean
        Get
            ' Worked case: flag True and MostRecentDate = Nothing produces a nil element, not an
            ' absent one. Set the flag False to leave the element out entirely.
            Return Me.mostRecentDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.mostRecentDateFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property MostRecentSettlementDate() As System.Nullable(Of Date)
        Get
            ' May be Nothing. Its flag and its value are independent, as with MostRecentDate.
            Return Me.mostRecentSettlementDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.mostRecentSettlementDateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MostRecentSettlementDateSpecified() As Boolean
        Get
            Return Me.mostRecentSettlementDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.mostRecentSettlementDateFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumberOfTimes() As Integer
        Get
            ' Returned as stored. Negative counts are not rejected.
            Return Me.numberOfTimesField
        End Get
        Set(ByVal value As Integer)
            Me.numberOfTimesField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NumberOfTimesSpecified() As Boolean
        Get
            Return Me.numberOfTimesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.numberOfTimesFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property TotalLastThreeMonths() As Integer
        Get
            Return Me.totalLastThreeMonthsField
        End Get
        Set(ByVal value As Integer)
            Me.totalLastThreeMonthsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TotalLastThreeMonthsSpecified() As Boolean
        Get
            Return Me.totalLastThreeMonthsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalLastThreeMonthsFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property TotalLastTwelveMonths() As Integer
        Get
            Return Me.totalLastTwelveMonthsField
        End Get
        Set(ByVal value As Integer)
            Me.totalLastTwelveMonthsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TotalLastTwelveMonthsSpecified() As Boolean
        Get
            Return Me.totalLastTwelveMonthsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalLastTwelveMonthsFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082")> _
Public Class mbFilterBankruptcy

    ''' <summary>
    ''' Has the same flag-per-field layout as mbFilterArrears. It has a discharge date in place of a
    ''' settlement date, and adds month, year and state fields.
    ''' </summary>
    Private allDischargedField As Boolean

    Private allDischargedFieldSpecified As Boolean

    ''' <summary>
    ''' Integer paired with a flag. It is unrelated to the same-named field in the other
    ''' sub-filters; each class keeps its own.
    ''' </summary>
    Private mostRecentAmountField As Integer

    Private mostRecentAmountFieldSpecified As Boolean

    ''' <summary>
    ''' Nullable date with a paired flag and IsNullable on its property. It can be omitted, nil, or
    ''' a date.
    ''' </summary>
    Private mostRecentDateField As System.Nullable(Of Date)

    Private mostRecentDateFieldSpecified As Boolean

    ''' <summary>
    ''' Same three-state behavior as MostRecentDate.
    ''' </summary>
    Private mostRecentDischargeDateField As System.Nullable(Of Date)

    Private mostRecentDischargeDateFieldSpecified As Boolean

    ''' <summary>
    ''' Months and years are stored in separate fields, and no code here converts between them. For
    ''' example, 18 months and 1 year plus 6 months are different values to this class, and each is
    ''' sent as given.
    ''' </summary>
    Private numberOfMonthsField As Integer

    Private numberOfMonthsFieldSpecified As Boolean

    Private numberOfTimesField As Integer

    Private numberOfTimesFieldSpecified As Boolean

    ''' <summary>
    ''' Stored separately from NumberOfMonths and sent only when its own flag is True.
    ''' </summary>
    Private numberOfYearsField As Integer

    Private numberOfYearsFieldSpecified As Boolean

    ''' <summary>
    ''' Enum paired with a flag. Its zero value is not sent while StateSpecified is False.
    ''' </summary>
    Private stateField As mbEnum_BankruptciesState

    Private stateFieldSpecified As Boolean

    '''<remarks/>
    Public Property AllDischarged() As Boolean
        Get
            Return Me.allDischargedField
        End Get
        Set(ByVal value As Boolean)
            Me.allDischargedField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AllDischargedSpecified() As Boolean
        Get
            Return Me.allDischargedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.allDischargedFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property MostRecentAmount() As Integer
        Get
            Return Me.mostRecentAmountField
        End Get
        Set(ByVal value As Integer)
            Me.mostRecentAmountField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MostRecentAmountSpecified() As Boolean
        Get
            Return Me.mostRecentAmountFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.mostRecentAmountFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property MostRecentDate() As System.Nullable(Of Date)
        Get
            ' May be Nothing after reading a nil element, so check HasValue before using Value.
            Return Me.mostRecentDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.mostRecentDateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MostRecentDateSpecified() As Boolean
        Get
            Return Me.mostRecentDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.mostRecentDateFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property MostRecentDischargeDate() As System.Nullable(Of Date)
        Get
            Return Me.mostRecentDischargeDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.mostRecentDischargeDateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MostRecentDischargeDateSpecified() As Boolean
        Get
            Return Me.mostRecentDischargeDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.mostRecentDischargeDateFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumberOfMonths() As Integer
        Get
            Return Me.numberOfMonthsField
        End Get
        Set(ByVal value As Integer)
            Me.numberOfMonthsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NumberOfMonthsSpecified() As Boolean
        Get
            Return Me.numberOfMonthsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.numberOfMonthsFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumberOfTimes() As Integer
        Get
            Return Me.numberOfTimesField
        End Get
        Set(ByVal value As Integer)
            Me.numberOfTimesField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NumberOfTimesSpecified() As Boolean
        Get
            Return Me.numberOfTimesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.numberOfTimesFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumberOfYears() As Integer
        Get
            Return Me.numberOfYearsField
        End Get
        Set(ByVal value As Integer)
            Me.numberOfYearsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NumberOfYearsSpecified() As Boolean
        Get
            Return Me.numberOfYearsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.numberOfYearsFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property State() As mbEnum_BankruptciesState
        Get
            ' Returned as stored. It is meaningful in the XML only with StateSpecified True.
            Return Me.stateField
        End Get
        Set(ByVal value As mbEnum_BankruptciesState)
            Me.stateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property StateSpecified() As Boolean
        Get
            Return Me.stateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.stateFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082")> _
Public Class mbFilterCCJ

    ''' <summary>
    ''' Has the same shape as mbFilterArrears, but a single two-year total in place of the three-
    ''' and twelve-month totals.
    ''' </summary>
    Private allSettledField As Boolean

    Private allSettledFieldSpecified As Boolean

    Private mostRecentAmountField As Integer

    Private mostRecentAmountFieldSpecified As Boolean

    ''' <summary>
    ''' Nullable date with a paired flag. It is omitted when the flag is False, nil when the flag is
    ''' True and the value is Nothing, and otherwise written as xs:dateTime.
    ''' </summary>
    Private mostRecentDateField As System.Nullable(Of Date)

    Private mostRecentDateFieldSpecified As Boolean

    Private mostRecentSettlementDateField As System.Nullable(Of Date)

    Private mostRecentSettlementDateFieldSpecified As Boolean

    Private numberOfTimesField As Integer

    Private numberOfTimesFieldSpecified As Boolean

    ''' <summary>
    ''' Integer paired with a flag. It is not computed from MostRecentAmount or NumberOfTimes.
    ''' </summary>
    Private totalValueLastTwoYearsField As Integer

    Private totalValueLastTwoYearsFieldSpecified As Boolean

    '''<remarks/>
    Public Property AllSettled() As Boolean
        Get
            Return Me.allSettledField
        End Get
        Set(ByVal value As Boolean)
            Me.allSettledField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AllSettledSpecified() As Boolean
        Get
            Return Me.allSettledFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.allSettledFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property MostRecentAmount() As Integer
        Get
            Return Me.mostRecentAmountField
        End Get
        Set(ByVal value As Integer)
            Me.mostRecentAmountField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MostRecentAmountSpecified() As Boolean
        Get
            Return Me.mostRecentAmountFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.mostRecentAmountFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property MostRecentDate() As System.Nullable(Of Date)
        Get
            ' May be Nothing even when its flag is True, so check HasValue first.
            Return Me.mostRecentDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.mostRecentDateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MostRecentDateSpecified() As Boolean
        Get
            Return Me.mostRecentDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.mostRecentDateFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property MostRecentSettlementDate() As System.Nullable(Of Date)
        Get
            Return Me.mostRecentSettlementDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.mostRecentSettlementDateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MostRecentSettlementDateSpecified() As Boolean
        Get
            Return Me.mostRecentSettlementDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.mostRecentSettlementDateFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumberOfTimes() As Integer
        Get
            Return Me.numberOfTimesField
        End Get
        Set(ByVal value As Integer)
            Me.numberOfTimesField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NumberOfTimesSpecified() As Boolean
        Get
            Return Me.numberOfTimesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.numberOfTimesFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property TotalValueLastTwoYears() As Integer
        Get
            ' Returned as stored. It is sent only when TotalValueLastTwoYearsSpecified is True.
            Return Me.totalValueLastTwoYearsField
        End Get
        Set(ByVal value As Integer)
            Me.totalValueLastTwoYearsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TotalValueLastTwoYearsSpecified() As Boolean
        Get
            Return Me.totalValueLastTwoYearsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalValueLastTwoYearsFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082")> _
Public Class mbFilterIVA

    ''' <summary>
    ''' Holds only a duration and a state, with no amounts or dates. Every member is a value type,
    ''' so each has a paired flag, and a fresh object writes no elements at all.
    ''' </summary>
    Private numberOfMonthsField As Integer

    Private numberOfMonthsFieldSpecified As Boolean

    ''' <summary>
    ''' Stored separately from NumberOfMonths. As with the bankruptcy fields, nothing here combines
    ''' the two.
    ''' </summary>
    Private numberOfYearsField As Integer

    Private numberOfYearsFieldSpecified As Boolean

    ''' <summary>
    ''' Enum paired with a flag. The enum's zero value is not written until StateSpecified is True.
    ''' </summary>
    Private stateField As mbEnum_IVAState

    Private stateFieldSpecified As Boolean

    '''<remarks/>
    Public Property NumberOfMonths() As Integer
        Get
            Return Me.numberOfMonthsField
        End Get
        Set(ByVal value As Integer)
            Me.numberOfMonthsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NumberOfMonthsSpecified() As Boolean
        Get
            Return Me.numberOfMonthsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.numberOfMonthsFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumberOfYears() As Integer
        Get
            Return Me.numberOfYearsField
        End Get
        Set(ByVal value As Integer)
            Me.numberOfYearsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NumberOfYearsSpecified() As Boolean
        Get
            Return Me.numberOfYearsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.numberOfYearsFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property State() As mbEnum_IVAState
        Get
            ' Returned as stored, including values cast from Integer that match no named member.
            Return Me.stateField
        End Get
        Set(ByVal value As mbEnum_IVAState)
            Me.stateField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property StateSpecified() As Boolean
        Get
            ' Set True by XmlSerializer when a State element is read. On writing, False omits
            ' State whatever value it holds.
            Return Me.stateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.stateFieldSpecified = value
        End Set
    End Property
End Class

End Namespace
