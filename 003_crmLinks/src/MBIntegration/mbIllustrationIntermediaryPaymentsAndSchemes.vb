' Holds illustration data as plain XML-serializable classes: intermediary company and broker
' details, yearly payment schedules with interest and repayment splits, rate and payment steps,
' scheme lists and the filters that removed schemes, insurance items and third-party fees. Each
' property only reads or writes one private field, with no checks or side effects. XmlSerializer
' writes every Nothing string or object member as a nil element rather than leaving it out. Each
' number, Boolean, date or enum member has a companion ...Specified flag, and its element appears
' only when that flag is True. The types link only by holding one another, so callers fill each
' object and set each flag themselves.
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Web.Services.Protocols
Imports System.Web.Services

Namespace MBIntegration

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.3082")>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>
    Public Class mbIllustrationIntermediaryCompany

        ''' <summary>
        ''' Each private field backs exactly one public property. XmlSerializer reads and writes
        ''' through the properties, and the element name comes from the property name. The
        ''' Serializable attribute lets the .NET binary formatters copy these fields directly by
        ''' field name. Renaming a property therefore changes the XML, and renaming a field changes
        ''' the binary form.
        ''' </summary>
        Private nameField As String

        ''' <summary>
        ''' The four address lines are independent strings. Nothing requires them to be filled in
        ''' order, so Address3 may hold text while Address2 is Nothing. Each unset line is still
        ''' written as its own nil element.
        ''' </summary>
        Private address1Field As String

        Private address2Field As String

        Private address3Field As String

        Private address4Field As String

        ''' <summary>
        ''' Stored exactly as given, with no trimming, case change or format check. Text entered in
        ''' lower case or without a space is written out unchanged.
        ''' </summary>
        Private postcodeField As String

        ''' <summary>
        ''' Kept as a string rather than a number, so leading zeros and any letters in the value
        ''' survive a round trip through XML unchanged.
        ''' </summary>
        Private fSANumberField As String

        Private telephoneField As String

        Private siteReferenceField As String

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Name() As String
            Get
                ' Returns Nothing until a value is set. Because of IsNullable, XmlSerializer then
                ' writes an element marked xsi:nil="true" instead of omitting it. Reading such a
                ' nil element sets the property back to Nothing.
                Return Me.nameField
            End Get
            Set(ByVal value As String)
                ' Accepts any string, including Nothing and the empty string, and these two
                ' serialize differently. Nothing becomes a nil element. An empty string becomes an
                ' empty element, which reads back as an empty string, not Nothing.
                Me.nameField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set(ByVal value As String)
                Me.address1Field = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set(ByVal value As String)
                Me.address2Field = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Address3() As String
            Get
                Return Me.address3Field
            End Get
            Set(ByVal value As String)
                Me.address3Field = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Address4() As String
            Get
                Return Me.address4Field
            End Get
            Set(ByVal value As String)
                Me.address4Field = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set(ByVal value As String)
                Me.postcodeField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property FSANumber() As String
            Get
                Return Me.fSANumberField
            End Get
            Set(ByVal value As String)
                Me.fSANumberField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Telephone() As String
            Get
                ' Telephone numbers are kept as strings, so spaces, a leading plus sign or leading
                ' zeros pass through untouched. No format check is applied.
                Return Me.telephoneField
            End Get
            Set(ByVal value As String)
                Me.telephoneField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property SiteReference() As String
            Get
                ' Same nil-when-Nothing handling as the other company strings; the stored
                ' reference is returned as is.
                Return Me.siteReferenceField
            End Get
            Set(ByVal value As String)
                Me.siteReferenceField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.3082")>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>
    Public Class mbIllustrationIntermediaryBroker

        ''' <summary>
        ''' The broker repeats the Name and Telephone element names used by the company. They are
        ''' told apart in the XML only by the enclosing Company or Broker element.
        ''' </summary>
        Private nameField As String

        Private emailField As String

        Private telephoneField As String

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(ByVal value As String)
                Me.nameField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Email() As String
            Get
                ' No format check; any string, including one without an at sign, is stored and
                ' written as given.
                Return Me.emailField
            End Get
            Set(ByVal value As String)
                Me.emailField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Telephone() As String
            Get
                Return Me.telephoneField
            End Get
            Set(ByVal value As String)
                Me.telephoneField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.3082")>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>
    Public Class mbIllustrationIntermediary

        ''' <summary>
        ''' Holds a reference to a separately built company object. The setter stores that reference
        ''' rather than a copy, so later changes to the company object show up through this
        ''' intermediary.
        ''' </summary>
        Private companyField As mbIllustrationIntermediaryCompany

        ''' <summary>
        ''' Company and Broker may each be Nothing independently, and each is then written as a nil
        ''' element. Code that reads an intermediary must null-check both before reaching their
        ''' fields.
        ''' </summary>
        Private brokerField As mbIllustrationIntermediaryBroker

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Company() As mbIllustrationIntermediaryCompany
            Get
                Return Me.companyField
            End Get
            Set(ByVal value As mbIllustrationIntermediaryCompany)
                Me.companyField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Broker() As mbIllustrationIntermediaryBroker
            Get
                ' Returns the stored broker reference, or Nothing when none was set or the XML
                ' held a nil Broker element.
                Return Me.brokerField
            End Get
            Set(ByVal value As mbIllustrationIntermediaryBroker)
                Me.brokerField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.3082")>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>
    Public Class mbIllustrationPaymentScheduleRepayment

        ''' <summary>
        ''' Every value in this class sits beside a Boolean flag. The value defaults to 0 and the
        ''' flag to False, and only the flag decides whether the value reaches the XML.
        ''' </summary>
        Private monthlyPaymentField As Double

        ''' <summary>
        ''' XmlSerializer pairs a member with the member named after it plus "Specified". Renaming
        ''' either side of a pair breaks the link, and the value element is then always written.
        ''' </summary>
        Private monthlyPaymentFieldSpecified As Boolean

        Private interestPaidField As Double

        Private interestPaidFieldSpecified As Boolean

        Private capitalRepaidField As Double

        Private capitalRepaidFieldSpecified As Boolean

        Private startingBalanceField As Double

        Private startingBalanceFieldSpecified As Boolean

        ''' <remarks/>
        Public Property MonthlyPayment() As Double
            Get
                ' Reading gives 0 both when the element was missing and when it carried 0. Check
                ' MonthlyPaymentSpecified to tell the two cases apart.
                Return Me.monthlyPaymentField
            End Get
            Set(ByVal value As Double)
                ' Setting the value leaves MonthlyPaymentSpecified unchanged. For example,
                ' MonthlyPayment = 512.30 with the flag still False writes no MonthlyPayment
                ' element, and the receiver gets nothing.
                Me.monthlyPaymentField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property MonthlyPaymentSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. The serializer reads the flag to
                ' decide whether to write MonthlyPayment, and sets it to True when a
                ' MonthlyPayment element is read.
                Return Me.monthlyPaymentFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting the flag True without assigning a value sends the default 0, which the
                ' receiver cannot tell apart from a real zero payment.
                Me.monthlyPaymentFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property InterestPaid() As Double
            Get
                Return Me.interestPaidField
            End Get
            Set(ByVal value As Double)
                ' Stored independently of MonthlyPayment and CapitalRepaid. Nothing checks that
                ' InterestPaid plus CapitalRepaid equals MonthlyPayment, so callers keep the
                ' figures consistent themselves.
                Me.interestPaidField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property InterestPaidSpecified() As Boolean
            Get
                Return Me.interestPaidFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.interestPaidFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CapitalRepaid() As Double
            Get
                Return Me.capitalRepaidField
            End Get
            Set(ByVal value As Double)
                ' Has its own flag, separate from InterestPaid's. One of the two may be sent while
                ' the other is left out.
                Me.capitalRepaidField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property CapitalRepaidSpecified() As Boolean
            Get
                Return Me.capitalRepaidFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.capitalRepaidFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property StartingBalance() As Double
            Get
                Return Me.startingBalanceField
            End Get
            Set(ByVal value As Double)
                ' Kept as given; nothing derives it from the earlier schedule year or from the
                ' other amounts in this object.
                Me.startingBalanceField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property StartingBalanceSpecified() As Boolean
            Get
                Return Me.startingBalanceFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.startingBalanceFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.3082")>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>
    Public Class mbIllustrationPaymentScheduleInterest

        ''' <summary>
        ''' Has the same members as the repayment split minus CapitalRepaid. An interest-only part
        ''' therefore never has a CapitalRepaid element, not even one with a zero value.
        ''' </summary>
        Private monthlyPaymentField As Double

        Private monthlyPaymentFieldSpecified As Boolean

        Private interestPaidField As Double

        Private interestPaidFieldSpecified As Boolean

        Private startingBalanceField As Double

        Private startingBalanceFieldSpecified As Boolean

        ''' <remarks/>
        Public Property MonthlyPayment() As Double
            Get
                Return Me.monthlyPaymentField
            End Get
            Set(ByVal value As Double)
                ' Plain store with no rounding. A Double such as 0.1 + 0.2 is written with the
                ' full precision XmlSerializer uses for doubles.
                Me.monthlyPaymentField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property MonthlyPaymentSpecified() As Boolean
            Get
                Return Me.monthlyPaymentFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Must be set to True alongside MonthlyPayment, or the interest split is written
                ' without a payment element.
                Me.monthlyPaymentFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property InterestPaid() As Double
            Get
                Return Me.interestPaidField
            End Get
            Set(ByVal value As Double)
                Me.interestPaidField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property InterestPaidSpecified() As Boolean
            Get
                Return Me.interestPaidFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.interestPaidFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property StartingBalance() As Double
            Get
                Return Me.startingBalanceField
            End Get
            Set(ByVal value As Double)
                ' Stored independently of the repayment split's StartingBalance. The two parts of
                ' a schedule year are not summed or compared here.
                Me.startingBalanceField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property StartingBalanceSpecified() As Boolean
            Get
                Return Me.startingBalanceFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.startingBalanceFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.3082")>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>
    Public Class mbIllustrationPaymentSchedule

        ''' <summary>
        ''' Year is an Integer with its own flag. Its default of 0 goes out only when YearSpecified
        ''' is True, so a year never set is simply left out.
        ''' </summary>
        Private yearField As Integer

        Private yearFieldSpecified As Boolean

        Private interestPaidField As Double

        Private interestPaidFieldSpecified As Boolean

        Private capitalRepaidField As Double

        Private capitalRepaidFieldSpecified As Boolean

        Private startingBalanceField As Double

        Private startingBalanceFieldSpecified As Boolean

        ''' <summary>
        ''' A Double with a flag like the other amounts. It is written only when MaxERCSpecified is
        ''' True, and nothing here bounds it or relates it to StartingBalance.
        ''' </summary>
        Private maxERCField As Double

        Private maxERCFieldSpecified As Boolean

        Private monthlyPaymentField As Double

        Private monthlyPaymentFieldSpecified As Boolean

        ''' <summary>
        ''' The two split parts are nested objects rather than flagged values. Each is written as a
        ''' nil element when Nothing, and when present, its own Specified flags still govern every
        ''' inner value.
        ''' </summary>
        Private splitInterestField As mbIllustrationPaymentScheduleInterest

        Private splitRepaymentField As mbIllustrationPaymentScheduleRepayment

        ''' <remarks/>
        Public Property Year() As Integer
            Get
                ' Returns 0 when the Year element was absent; YearSpecified shows whether 0 was
                ' actually sent.
                Return Me.yearField
            End Get
            Set(ByVal value As Integer)
                Me.yearField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property YearSpecified() As Boolean
            Get
                Return Me.yearFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.yearFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property InterestPaid() As Double
            Get
                Return Me.interestPaidField
            End Get
            Set(ByVal value As Double)
                Me.interestPaidField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property InterestPaidSpecified() As Boolean
            Get
                Return Me.interestPaidFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.interestPaidFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CapitalRepaid() As Double
            Get
                Return Me.capitalRepaidField
            End Get
            Set(ByVal value As Double)
                Me.capitalRepaidField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property CapitalRepaidSpecified() As Boolean
            Get
                Return Me.capitalRepaidFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.capitalRepaidFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property StartingBalance() As Double
            Get
                Return Me.startingBalanceField
            End Get
            Set(ByVal value As Double)
                Me.startingBalanceField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property StartingBalanceSpecified() As Boolean
            Get
                Return Me.startingBalanceFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.startingBalanceFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property MaxERC() As Double
            Get
                Return Me.maxERCField
            End Get
            Set(ByVal value As Double)
                ' No check against negative or very large values; whatever Double is assigned is
                ' stored and serialized.
                Me.maxERCField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property MaxERCSpecified() As Boolean
            Get
                Return Me.maxERCFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.maxERCFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property MonthlyPayment() As Double
            Get
                Return Me.monthlyPaymentField
            End Get
            Set(ByVal value As Double)
                ' The yearly MonthlyPayment is stored separately from the MonthlyPayment values
                ' inside SplitInterest and SplitRepayment. No code here adds the split payments
                ' together or compares them with this one.
                Me.monthlyPaymentField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property MonthlyPaymentSpecified() As Boolean
            Get
                Return Me.monthlyPaymentFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.monthlyPaymentFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property SplitInterest() As mbIllustrationPaymentScheduleInterest
            Get
                ' Returns the stored object itself, so changes made through the returned reference
                ' alter this schedule's split directly.
                Return Me.splitInterestField
            End Get
            Set(ByVal value As mbIllustrationPaymentScheduleInterest)
                Me.splitInterestField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property SplitRepayment() As mbIllustrationPaymentScheduleRepayment
            Get
                Return Me.splitRepaymentField
            End Get
            Set(ByVal value As mbIllustrationPaymentScheduleRepayment)
                ' Assigning Nothing removes the repayment split, and it is then written as a nil
                ' element rather than an empty one.
                Me.splitRepaymentField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.3082")>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>
    Public Class mbIllustrationRateAndPayment

        ''' <summary>
        ''' Every value-type member here, including the RateCap and RateCollar Booleans and the
        ''' RateType enum, has a Specified flag. A False, a 0 or the enum's default member is
        ''' therefore left out unless its flag is set.
        ''' </summary>
        Private capPaymentValueField As Double

        Private capPaymentValueFieldSpecified As Boolean

        Private collarPaymentValueField As Double

        Private collarPaymentValueFieldSpecified As Boolean

        Private paymentValueField As Double

        Private paymentValueFieldSpecified As Boolean

        Private underlyingRateValueField As Double

        Private underlyingRateValueFieldSpecified As Boolean

        Private effectiveRateField As Double

        Private effectiveRateFieldSpecified As Boolean

        Private rateLoadingDiscountField As Double

        Private rateLoadingDiscountFieldSpecified As Boolean

        ''' <summary>
        ''' The nullable date uses both mechanisms. The Specified flag decides whether the element
        ''' is written at all, and when it is written with no date, IsNullable makes it a nil
        ''' element.
        ''' </summary>
        Private ratePeriodEndDateField As System.Nullable(Of System.DateTime)

        Private ratePeriodEndDateFieldSpecified As Boolean

        Private rateCapField As Boolean

        Private rateCapFieldSpecified As Boolean

        Private rateCollarField As Boolean

        Private rateCollarFieldSpecified As Boolean

        ''' <summary>
        ''' Stored apart from RatePeriodInMonths. For instance, a 24-month period may carry
        ''' NumberOfPayments 24 or any other count, because nothing here derives one value from the
        ''' other.
        ''' </summary>
        Private numberOfPaymentsField As Integer

        Private numberOfPaymentsFieldSpecified As Boolean

        Private ratePeriodInMonthsField As Integer

        Private ratePeriodInMonthsFieldSpecified As Boolean

        Private rateStepNumberField As Integer

        Private rateStepNumberFieldSpecified As Boolean

        ''' <summary>
        ''' Defaults to the enum member whose underlying value is 0. XmlSerializer writes the
        ''' member's name as text, so renaming an enum member changes what is sent.
        ''' </summary>
        Private rateTypeField As mbEnum_IllustrationRateType

        Private rateTypeFieldSpecified As Boolean

        ''' <summary>
        ''' The only reference-type member of this class, and so the only one without a Specified
        ''' flag; a value of Nothing becomes a nil element.
        ''' </summary>
        Private underlyingRateDescriptionField As String

        ''' <remarks/>
        Public Property CapPaymentValue() As Double
            Get
                Return Me.capPaymentValueField
            End Get
            Set(ByVal value As Double)
                ' The cap and collar payment values are stored apart from the RateCap and
                ' RateCollar Booleans. A cap value may be sent with RateCap False, or the reverse,
                ' because no code links them.
                Me.capPaymentValueField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property CapPaymentValueSpecified() As Boolean
            Get
                Return Me.capPaymentValueFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.capPaymentValueFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CollarPaymentValue() As Double
            Get
                Return Me.collarPaymentValueField
            End Get
            Set(ByVal value As Double)
                Me.collarPaymentValueField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property CollarPaymentValueSpecified() As Boolean
            Get
                Return Me.collarPaymentValueFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.collarPaymentValueFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property PaymentValue() As Double
            Get
                Return Me.paymentValueField
            End Get
            Set(ByVal value As Double)
                Me.paymentValueField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property PaymentValueSpecified() As Boolean
            Get
                Return Me.paymentValueFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.paymentValueFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property UnderlyingRateValue() As Double
            Get
                Return Me.underlyingRateValueField
            End Get
            Set(ByVal value As Double)
                ' Kept as given, with no rounding or scaling to a percentage or fraction; the
                ' number assigned is the number written.
                Me.underlyingRateValueField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property UnderlyingRateValueSpecified() As Boolean
            Get
                Return Me.underlyingRateValueFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.underlyingRateValueFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EffectiveRate() As Double
            Get
                Return Me.effectiveRateField
            End Get
            Set(ByVal value As Double)
                ' Stored independently of UnderlyingRateValue and RateLoadingDiscount.
                ' EffectiveRate is not computed from them here, so all three must be set by the
                ' caller.
                Me.effectiveRateField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property EffectiveRateSpecified() As Boolean
            Get
                Return Me.effectiveRateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.effectiveRateFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RateLoadingDiscount() As Double
            Get
                Return Me.rateLoadingDiscountField
            End Get
            Set(ByVal value As Double)
                Me.rateLoadingDiscountField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RateLoadingDiscountSpecified() As Boolean
            Get
                Return Me.rateLoadingDiscountFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.rateLoadingDiscountFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property RatePeriodEndDate() As System.Nullable(Of System.DateTime)
            Get
                ' A HasValue of False and a False flag both mean no date is sent, but only the
                ' flag keeps the element out entirely.
                Return Me.ratePeriodEndDateField
            End Get
            Set(ByVal value As System.Nullable(Of System.DateTime))
                Me.ratePeriodEndDateField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RatePeriodEndDateSpecified() As Boolean
            Get
                Return Me.ratePeriodEndDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.ratePeriodEndDateFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RateCap() As Boolean
            Get
                Return Me.rateCapField
            End Get
            Set(ByVal value As Boolean)
                ' Because of the flag, RateCap has three states on the wire: element absent,
                ' false, or true. Readers should check RateCapSpecified before treating False as
                ' "no cap".
                Me.rateCapField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RateCapSpecified() As Boolean
            Get
                Return Me.rateCapFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.rateCapFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RateCollar() As Boolean
            Get
                Return Me.rateCollarField
            End Get
            Set(ByVal value As Boolean)
                Me.rateCollarField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RateCollarSpecified() As Boolean
            Get
                Return Me.rateCollarFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.rateCollarFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property NumberOfPayments() As Integer
            Get
                Return Me.numberOfPaymentsField
            End Get
            Set(ByVal value As Integer)
                Me.numberOfPaymentsField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property NumberOfPaymentsSpecified() As Boolean
            Get
                Return Me.numberOfPaymentsFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.numberOfPaymentsFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RatePeriodInMonths() As Integer
            Get
                Return Me.ratePeriodInMonthsField
            End Get
            Set(ByVal value As Integer)
                Me.ratePeriodInMonthsField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RatePeriodInMonthsSpecified() As Boolean
            Get
                Return Me.ratePeriodInMonthsFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.ratePeriodInMonthsFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RateStepNumber() As Integer
            Get
                Return Me.rateStepNumberField
            End Get
            Set(ByVal value As Integer)
                ' Stored as an integer with no range check; 0 is the default and is written only
                ' when RateStepNumberSpecified is True.
                Me.rateStepNumberField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RateStepNumberSpecified() As Boolean
            Get
                Return Me.rateStepNumberFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.rateStepNumberFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RateType() As mbEnum_IllustrationRateType
            Get
                Return Me.rateTypeField
            End Get
            Set(ByVal value As mbEnum_IllustrationRateType)
                ' Any value of the enum type, including a number with no named member, is accepted
                ' and stored. XmlSerializer may fail when writing a value that has no member name.
                Me.rateTypeField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RateTypeSpecified() As Boolean
            Get
                Return Me.rateTypeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.rateTypeFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property UnderlyingRateDescription() As String
            Get
                Return Me.underlyingRateDescriptionField
            End Get
            Set(ByVal value As String)
                ' Accepts Nothing or any text; the description is not tied to UnderlyingRateValue
                ' in any way.
                Me.underlyingRateDescriptionField = value
            End Set
        End Property

    End Class


    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.3082")>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>
    Public Class mbIllustrationSchemes

        ''' <summary>
        ''' Arrays are stored exactly as given. With XmlArray, the items go inside one wrapper
        ''' element, a Nothing array becomes a nil wrapper, and an empty array becomes an empty
        ''' wrapper. Readers can therefore tell "not sent" apart from "zero items".
        ''' </summary>
        Private topSchemesField() As mbIllustrationScheme

        Private deletedSchemesField() As mbIllustrationDeletedSchemes

        ''' <summary>
        ''' Nothing ties SelectedOrdinal to TopSchemes. Any integer is stored and sent, including
        ''' one beyond the array's length.
        ''' </summary>
        Private selectedOrdinalField As Integer

        Private selectedOrdinalFieldSpecified As Boolean

        ''' <summary>
        ''' Stored separately from both array lengths. For example, NumberOfSchemes may be 40 while
        ''' TopSchemes holds 10 items; no code here recomputes or checks it.
        ''' </summary>
        Private numberOfSchemesField As Integer

        Private numberOfSchemesFieldSpecified As Boolean

        ''' <summary>
        ''' A free-text string with no fixed set of allowed values here. It does not reorder
        ''' TopSchemes; it is only carried along with the data.
        ''' </summary>
        Private sortedByField As String

        ''' <remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)>
        Public Property TopSchemes() As mbIllustrationScheme()
            Get
                ' Returns the array itself, not a copy, so replacing an element through the
                ' returned array changes this object's schemes.
                Return Me.topSchemesField
            End Get
            Set(ByVal value As mbIllustrationScheme())
                Me.topSchemesField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)>
        Public Property DeletedSchemes() As mbIllustrationDeletedSchemes()
            Get
                Return Me.deletedSchemesField
            End Get
            Set(ByVal value As mbIllustrationDeletedSchemes())
                ' Assigning a new array replaces the reference. A caller that keeps the old array
                ' and edits it afterwards no longer affects this object.
                Me.deletedSchemesField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property SelectedOrdinal() As Integer
            Get
                Return Me.selectedOrdinalField
            End Get
            Set(ByVal value As Integer)
                Me.selectedOrdinalField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SelectedOrdinalSpecified() As Boolean
            Get
                Return Me.selectedOrdinalFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.selectedOrdinalFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property NumberOfSchemes() As Integer
            Get
                Return Me.numberOfSchemesField
            End Get
            Set(ByVal value As Integer)
                Me.numberOfSchemesField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property NumberOfSchemesSpecified() As Boolean
            Get
                Return Me.numberOfSchemesFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.numberOfSchemesFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property SortedBy() As String
            Get
                Return Me.sortedByField
            End Get
            Set(ByVal value As String)
                Me.sortedByField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.3082")>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>
    Public Class mbIllustrationDeletedSchemes

        ''' <summary>
        ''' OrderApplied is an integer with a flag. Nothing here sorts entries by it, so
        ''' DeletedSchemes keeps the order the array was built or read in.
        ''' </summary>
        Private orderAppliedField As Integer

        Private orderAppliedFieldSpecified As Boolean

        ''' <summary>
        ''' Value, Criterion and Operator are three separate strings. They are not parsed or
        ''' combined here, and any of them may be Nothing, which is sent as a nil element.
        ''' </summary>
        Private valueField As String

        Private criterionField As String

        Private operatorField As String

        ''' <summary>
        ''' Stored as given and not checked against NumberOfSchemes or the array lengths in the
        ''' enclosing scheme set.
        ''' </summary>
        Private numberOfSchemesAffectedField As Integer

        Private numberOfSchemesAffectedFieldSpecified As Boolean

        ''' <remarks/>
        Public Property OrderApplied() As Integer
            Get
                Return Me.orderAppliedField
            End Get
            Set(ByVal value As Integer)
                Me.orderAppliedField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property OrderAppliedSpecified() As Boolean
            Get
                Return Me.orderAppliedFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.orderAppliedFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(ByVal value As String)
                ' Visual Basic ignores case, so inside this setter the parameter value shadows the
                ' property Value. The line stores the incoming argument rather than calling the
                ' property again.
                Me.valueField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Criterion() As String
            Get
                Return Me.criterionField
            End Get
            Set(ByVal value As String)
                Me.criterionField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property [Operator]() As String
            Get
                ' The brackets are needed because Operator is a Visual Basic keyword. The
                ' serialized element name is still Operator.
                Return Me.operatorField
            End Get
            Set(ByVal value As String)
                Me.operatorField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property NumberOfSchemesAffected() As Integer
            Get
                Return Me.numberOfSchemesAffectedField
            End Get
            Set(ByVal value As Integer)
                Me.numberOfSchemesAffectedField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property NumberOfSchemesAffectedSpecified() As Boolean
            Get
                Return Me.numberOfSchemesAffectedFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.numberOfSchemesAffectedFieldSpecified = value
            End Set
        End Property
    End Class


    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.3082")>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>
    Public Class mbIllustrationInsurance

        ''' <summary>
        ''' Section, type and payment frequency are enums with their own flags. Each one defaults to
        ''' its zero member, which is sent only when the matching flag is True.
        ''' </summary>
        Private sectionField As mbEnum_IllustrationInsuranceSection

        Private sectionFieldSpecified As Boolean

        Private illustrationInsuranceTypeField As mbEnum_IllustrationInsuranceType

        Private illustrationInsuranceTypeFieldSpecified As Boolean

        Private paymentFrequencyField As mbEnum_IllustrationInsurancePaymentFrequency

        Private paymentFrequencyFieldSpecified As Boolean

        ''' <summary>
        ''' The premium is stored without reference to PaymentFrequency. The same number means
        ''' whatever period the frequency names, and no conversion to a common period is done.
        ''' </summary>
        Private premiumField As Double

        Private premiumFieldSpecified As Boolean

        ''' <summary>
        ''' A Boolean with a flag gives three wire states: absent, false or true. Check
        ''' AddedToLoanSpecified before reading a False AddedToLoan as a real "no".
        ''' </summary>
        Private addedToLoanField As Boolean

        Private addedToLoanFieldSpecified As Boolean

        Private nameField As String

        Private quoteReferenceField As String

        ''' <summary>
        ''' A separate amount from Premium with its own flag, so either may be sent without the
        ''' other.
        ''' </summary>
        Private chargeForNotUsingField As Double

        Private chargeForNotUsingFieldSpecified As Boolean

        ''' <remarks/>
        Public Property Section() As mbEnum_IllustrationInsuranceSection
            Get
                Return Me.sectionField
            End Get
            Set(ByVal value As mbEnum_IllustrationInsuranceSection)
                Me.sectionField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property SectionSpecified() As Boolean
            Get
                Return Me.sectionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.sectionFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IllustrationInsuranceType() As mbEnum_IllustrationInsuranceType
            Get
                Return Me.illustrationInsuranceTypeField
            End Get
            Set(ByVal value As mbEnum_IllustrationInsuranceType)
                Me.illustrationInsuranceTypeField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property IllustrationInsuranceTypeSpecified() As Boolean
            Get
                Return Me.illustrationInsuranceTypeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.illustrationInsuranceTypeFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property PaymentFrequency() As mbEnum_IllustrationInsurancePaymentFrequency
            Get
                Return Me.paymentFrequencyField
            End Get
            Set(ByVal value As mbEnum_IllustrationInsurancePaymentFrequency)
                Me.paymentFrequencyField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property PaymentFrequencySpecified() As Boolean
            Get
                Return Me.paymentFrequencyFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.paymentFrequencyFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Premium() As Double
            Get
                Return Me.premiumField
            End Get
            Set(ByVal value As Double)
                ' Negative or zero premiums are accepted as given. Only PremiumSpecified controls
                ' whether the element is written.
                Me.premiumField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property PremiumSpecified() As Boolean
            Get
                Return Me.premiumFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.premiumFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property AddedToLoan() As Boolean
            Get
                Return Me.addedToLoanField
            End Get
            Set(ByVal value As Boolean)
                Me.addedToLoanField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property AddedToLoanSpecified() As Boolean
            Get
                Return Me.addedToLoanFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.addedToLoanFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(ByVal value As String)
                Me.nameField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property QuoteReference() As String
            Get
                ' Stored as text so references that mix letters and digits pass through unchanged;
                ' Nothing is written as nil.
                Return Me.quoteReferenceField
            End Get
            Set(ByVal value As String)
                Me.quoteReferenceField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ChargeForNotUsing() As Double
            Get
                Return Me.chargeForNotUsingField
            End Get
            Set(ByVal value As Double)
                Me.chargeForNotUsingField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ChargeForNotUsingSpecified() As Boolean
            Get
                Return Me.chargeForNotUsingFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.chargeForNotUsingFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.3082")>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>
    Public Class mbIllustrationProcFeeThirdParty

        ''' <summary>
        ''' The name is written as a nil element when Nothing, while the amount is left out entirely
        ''' unless AmountSpecified is True.
        ''' </summary>
        Private nameField As String

        Private amountField As Double

        Private amountFieldSpecified As Boolean

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(ByVal value As String)
                Me.nameField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Amount() As Double
            Get
                Return Me.amountField
            End Get
            Set(ByVal value As Double)
                ' Setting Amount alone is not enough to send it. For example, Amount = 250 with
                ' AmountSpecified still False writes no Amount element.
                Me.amountField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property AmountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Set to True by XmlSerializer when an Amount element is read. It stays False when
                ' the element is absent, and Amount is then 0.
                Me.amountFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
