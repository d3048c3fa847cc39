' Carries one illustration scheme as XML in the WCF data-contract namespace, with XmlSerializer
' writing each public property as an element of the same name. Every numeric member, whether
' Double, Integer or Long, has its own ...Specified flag. Only members whose flag is True are
' written, and reading sets the flag for each element found, so callers set each value and its
' flag together. String members are written as nil elements when Nothing. Properties run in
' ordinal alphabetical order, which is why APR precedes AmountPayable ('P' sorts before 'm') and
' NYears precedes Notes.
Namespace MBIntegration

''' <summary>
''' Serializable lets the runtime's formatters copy the object field by field, flags included.
''' DesignerCategory "code" keeps designers from opening the class as a component.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
Public Class mbIllustrationScheme
    Inherits Object

    ''' <summary>
    ''' Doubles are written through XmlConvert, which ignores the thread culture, so 3.5 always goes
    ''' out as 3.5 and never as 3,5. NaN and the infinities are written as NaN, INF and -INF.
    ''' </summary>
    Private aPRField As Double

    Private aPRFieldSpecified As Boolean

    Private amountPayableField As Double

    Private amountPayableFieldSpecified As Boolean

    Private arrangementFeeField As Double

    Private arrangementFeeFieldSpecified As Boolean

    Private bookingFeeField As Double

    Private bookingFeeFieldSpecified As Boolean

    Private cashbackField As Double

    Private cashbackFieldSpecified As Boolean

    ''' <summary>
    ''' ConditionalSales and the other string members carry their text unchanged. Nothing here
    ''' parses or checks them, so any format rules are enforced elsewhere.
    ''' </summary>
    Private conditionalSalesField As String

    ''' <summary>
    ''' HLC and HLCAdded are separate elements. HLC is a number guarded by HLCSpecified, HLCAdded is
    ''' a nullable string, and neither is derived from the other in this class.
    ''' </summary>
    Private hLCField As Double

    Private hLCFieldSpecified As Boolean

    Private hLCAddedField As String

    Private illustrationSchemeTypeField As String

    Private initialRateField As Double

    Private initialRateFieldSpecified As Boolean

    Private interestRateChargePeriodField As String

    Private lenderNameField As String

    ''' <summary>
    ''' LenderNumber is an Integer and LenderName is free text. They are stored independently, so
    ''' setting one never updates the other.
    ''' </summary>
    Private lenderNumberField As Integer

    Private lenderNumberFieldSpecified As Boolean

    Private monthlyPaymentField As Double

    Private monthlyPaymentFieldSpecified As Boolean

    ''' <summary>
    ''' A Double rather than an Integer, so a fractional value such as 2.5 round-trips exactly as
    ''' written. The three NYears_ members are separate Doubles, each with its own flag.
    ''' </summary>
    Private nYearsField As Double

    Private nYearsFieldSpecified As Boolean

    ''' <summary>
    ''' Each NYears_ figure is sent only when its own flag is True. Setting NYears_ERC with
    ''' NYears_ERCSpecified left False drops that figure even if the other two are sent.
    ''' </summary>
    Private nYears_CostIncFeesExclERCField As Double

    Private nYears_CostIncFeesExclERCFieldSpecified As Boolean

    Private nYears_ERCField As Double

    Private nYears_ERCFieldSpecified As Boolean

    Private nYears_TAPCostField As Double

    Private nYears_TAPCostFieldSpecified As Boolean

    Private notesField As String

    ''' <summary>
    ''' OverhangPeriod, RateControlPeriod, Term and TieInPeriod are plain Integers with no unit
    ''' attached here. A 0 sent with its flag True is an element on the wire, while an unset one
    ''' sends nothing.
    ''' </summary>
    Private overhangPeriodField As Integer

    Private overhangPeriodFieldSpecified As Boolean

    Private productCodeField As String

    Private rateControlPeriodField As Integer

    Private rateControlPeriodFieldSpecified As Boolean

    ''' <summary>
    ''' A Long (64-bit), so a value such as 3,000,000,000 fits, unlike in the Integer members such
    ''' as LenderNumber, which stop at 2,147,483,647. ShortRef is a separate string and is not
    ''' derived from it.
    ''' </summary>
    Private referenceField As Long

    Private referenceFieldSpecified As Boolean

    Private shortRefField As String

    Private surveyFeeField As Double

    Private surveyFeeFieldSpecified As Boolean

    Private termField As Integer

    Private termFieldSpecified As Boolean

    Private tieInPeriodField As Integer

    Private tieInPeriodFieldSpecified As Boolean

    ''' <summary>
    ''' Held exactly as assigned, since nothing in this class adds ArrangementFee, BookingFee and
    ''' SurveyFee into it. It can therefore differ from their sum unless the caller sets it to
    ''' match.
    ''' </summary>
    Private totalFeesField As Double

    Private totalFeesFieldSpecified As Boolean

    Private variableRateField As Double

    Private variableRateFieldSpecified As Boolean

    Public Property APR() As Double
        Get
            Return Me.aPRField
        End Get
        Set(ByVal value As Double)
            Me.aPRField = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False, so APR = 4.2 with this flag unset produces no APR element. A message that
    ''' lacked APR leaves APR at 0.0 and this flag False.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property APRSpecified() As Boolean
        Get
            Return Me.aPRFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.aPRFieldSpecified = value
        End Set
    End Property

    Public Property AmountPayable() As Double
        Get
            Return Me.amountPayableField
        End Get
        Set(ByVal value As Double)
            Me.amountPayableField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AmountPayableSpecified() As Boolean
        Get
            Return Me.amountPayableFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.amountPayableFieldSpecified = value
        End Set
    End Property

    Public Property ArrangementFee() As Double
        Get
            Return Me.arrangementFeeField
        End Get
        Set(ByVal value As Double)
            Me.arrangementFeeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ArrangementFeeSpecified() As Boolean
        Get
            Return Me.arrangementFeeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.arrangementFeeFieldSpecified = value
        End Set
    End Property

    Public Property BookingFee() As Double
        Get
            Return Me.bookingFeeField
        End Get
        Set(ByVal value As Double)
            Me.bookingFeeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property BookingFeeSpecified() As Boolean
        Get
            Return Me.bookingFeeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.bookingFeeFieldSpecified = value
        End Set
    End Property

    Public Property Cashback() As Double
        Get
            Return Me.cashbackField
        End Get
        Set(ByVal value As Double)
            Me.cashbackField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CashbackSpecified() As Boolean
        Get
            Return Me.cashbackFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cashbackFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property ConditionalSales() As String
        Get
            Return Me.conditionalSalesField
        End Get
        Set(ByVal value As String)
            Me.conditionalSalesField = value
        End Set
    End Property

    Public Property HLC() As Double
        Get
            Return Me.hLCField
        End Get
        Set(ByVal value As Double)
            Me.hLCField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property HLCSpecified() As Boolean
        Get
            Return Me.hLCFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.hLCFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property HLCAdded() As String
        Get
            Return Me.hLCAddedField
        End Get
        Set(ByVal value As String)
            Me.hLCAddedField = value
        End Set
    End Property

    ''' <summary>
    ''' A string, not an enum, so any text passes through. Values are not checked against a list
    ''' here.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property IllustrationSchemeType() As String
        Get
            Return Me.illustrationSchemeTypeField
        End Get
        Set(ByVal value As String)
            Me.illustrationSchemeTypeField = value
        End Set
    End Property

    ''' <summary>
    ''' InitialRate and VariableRate are separate Doubles with separate flags, so sending one does
    ''' not imply the other.
    ''' </summary>
    Public Property InitialRate() As Double
        Get
            Return Me.initialRateField
        End Get
        Set(ByVal value As Double)
            Me.initialRateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property InitialRateSpecified() As Boolean
        Get
            Return Me.initialRateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.initialRateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property InterestRateChargePeriod() As String
        Get
            Return Me.interestRateChargePeriodField
        End Get
        Set(ByVal value As String)
            Me.interestRateChargePeriodField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property LenderName() As String
        Get
            Return Me.lenderNameField
        End Get
        Set(ByVal value As String)
            Me.lenderNameField = value
        End Set
    End Property

    Public Property LenderNumber() As Integer
        Get
            Return Me.lenderNumberField
        End Get
        Set(ByVal value As Integer)
            Me.lenderNumberField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property LenderNumberSpecified() As Boolean
        Get
            Return Me.lenderNumberFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.lenderNumberFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' MonthlyPayment, AmountPayable and the cost figures are all stored, none computed. Changing
    ''' Term or InitialRate leaves MonthlyPayment as it was.
    ''' </summary>
    Public Property MonthlyPayment() As Double
        Get
            Return Me.monthlyPaymentField
        End Get
        Set(ByVal value As Double)
            Me.monthlyPaymentField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property MonthlyPaymentSpecified() As Boolean
        Get
            Return Me.monthlyPaymentFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.monthlyPaymentFieldSpecified = value
        End Set
    End Property

    Public Property NYears() As Double
        Get
            Return Me.nYearsField
        End Get
        Set(ByVal value As Double)
            Me.nYearsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property NYearsSpecified() As Boolean
        Get
            Return Me.nYearsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.nYearsFieldSpecified = value
        End Set
    End Property

    Public Property NYears_CostIncFeesExclERC() As Double
        Get
            Return Me.nYears_CostIncFeesExclERCField
        End Get
        Set(ByVal value As Double)
            Me.nYears_CostIncFeesExclERCField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property NYears_CostIncFeesExclERCSpecified() As Boolean
        Get
            Return Me.nYears_CostIncFeesExclERCFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.nYears_CostIncFeesExclERCFieldSpecified = value
        End Set
    End Property

    Public Property NYears_ERC() As Double
        Get
            Return Me.nYears_ERCField
        End Get
        Set(ByVal value As Double)
            Me.nYears_ERCField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property NYears_ERCSpecified() As Boolean
        Get
            Return Me.nYears_ERCFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.nYears_ERCFieldSpecified = value
        End Set
    End Property

    Public Property NYears_TAPCost() As Double
        Get
            Return Me.nYears_TAPCostField
        End Get
        Set(ByVal value As Double)
            Me.nYears_TAPCostField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property NYears_TAPCostSpecified() As Boolean
        Get
            Return Me.nYears_TAPCostFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.nYears_TAPCostFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Notes() As String
        Get
            Return Me.notesField
        End Get
        Set(ByVal value As String)
            Me.notesField = value
        End Set
    End Property

    Public Property OverhangPeriod() As Integer
        Get
            Return Me.overhangPeriodField
        End Get
        Set(ByVal value As Integer)
            Me.overhangPeriodField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property OverhangPeriodSpecified() As Boolean
        Get
            Return Me.overhangPeriodFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.overhangPeriodFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property ProductCode() As String
        Get
            Return Me.productCodeField
        End Get
        Set(ByVal value As String)
            Me.productCodeField = value
        End Set
    End Property

    Public Property RateControlPeriod() As Integer
        Get
            Return Me.rateControlPeriodField
        End Get
        Set(ByVal value As Integer)
            Me.rateControlPeriodField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RateControlPeriodSpecified() As Boolean
        Get
            Return Me.rateControlPeriodFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rateControlPeriodFieldSpecified = value
        End Set
    End Property

    Public Property Reference() As Long
        Get
            Return Me.referenceField
        End Get
        Set(ByVal value As Long)
            Me.referenceField = value
        End Set
    End Property

    ''' <summary>
    ''' Reading a message that contains Reference sets this True. Code that copies Reference between
    ''' objects has to copy this flag as well, or the copy serializes without the element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ReferenceSpecified() As Boolean
        Get
            Return Me.referenceFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.referenceFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property ShortRef() As String
        Get
            Return Me.shortRefField
        End Get
        Set(ByVal value As String)
            Me.shortRefField = value
        End Set
    End Property

    Public Property SurveyFee() As Double
        Get
            Return Me.surveyFeeField
        End Get
        Set(ByVal value As Double)
            Me.surveyFeeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property SurveyFeeSpecified() As Boolean
        Get
            Return Me.surveyFeeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.surveyFeeFieldSpecified = value
        End Set
    End Property

    Public Property Term() As Integer
        Get
            Return Me.termField
        End Get
        Set(ByVal value As Integer)
            Me.termField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TermSpecified() As Boolean
        Get
            Return Me.termFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.termFieldSpecified = value
        End Set
    End Property

    Public Property TieInPeriod() As Integer
        Get
            Return Me.tieInPeriodField
        End Get
        Set(ByVal value As Integer)
            Me.tieInPeriodField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TieInPeriodSpecified() As Boolean
        Get
            Return Me.tieInPeriodFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tieInPeriodFieldSpecified = value
        End Set
    End Property

    Public Property TotalFees() As Double
        Get
            Return Me.totalFeesField
        End Get
        Set(ByVal value As Double)
            Me.totalFeesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TotalFeesSpecified() As Boolean
        Get
            Return Me.totalFeesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalFeesFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' This is the last member in ordinal order. A new member keeps that order only if placed by
    ''' name, so one named Valuation would go before VariableRate, because 'l' sorts before 'r'.
    ''' </summary>
    Public Property VariableRate() As Double
        Get
            Return Me.variableRateField
        End Get
        Set(ByVal value As Double)
            Me.variableRateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property VariableRateSpecified() As Boolean
        Get
            Return Me.variableRateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.variableRateFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
