Option Strict Off
Option Explicit On


Namespace MBIntegration
''' <summary>
''' Product-attribute part of the search filter. Value-type members follow the Specified pattern,
''' and reference-type members are written as xsi:nil when Nothing. Members are in ordinal order by
''' element name, which is why the BTL members come before BrokerSortOrder ('T' sorts before 'r').
''' New members need to keep that order.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
Public Class mbFilterProductAttributes
    
    ''' <summary>
    ''' Defaults to False. Assigning AcceptHomeReportScotland does not touch its flag, so while
    ''' AcceptHomeReportScotlandSpecified is still False even an explicit True is dropped from the
    ''' output.
    ''' </summary>
    Private acceptHomeReportScotlandField As Boolean
    
    ''' <summary>
    ''' XmlSerializer links this flag to its value only by the name pattern
    ''' &lt;Property&gt;Specified on the public properties. Renaming either property without the
    ''' other silently breaks the pairing.
    ''' </summary>
    Private acceptHomeReportScotlandFieldSpecified As Boolean
    
    ''' <summary>
    ''' Attributes, BTLFilters, Features, Fees and SchemeStatus all share the list type
    ''' mbDynamicFilters. Each is written as its own element, named after its property.
    ''' </summary>
    Private attributesField As mbDynamicFilters
    
    ''' <summary>
    ''' These Integers have Specified flags. An explicit 0 with the flag True is written as 0, while
    ''' the flag left False omits the element, so the two produce different XML.
    ''' </summary>
    Private bTLExpectedMonthlyRentalIncomeField As Integer
    
    ''' <summary>
    ''' Flag for BTLExpectedMonthlyRentalIncome, and both must be set. For example, value 900 with
    ''' the flag left False sends no element at all, so the service sees nothing rather than 900.
    ''' </summary>
    Private bTLExpectedMonthlyRentalIncomeFieldSpecified As Boolean
    
    ''' <summary>
    ''' Unlike the flagged Integers beside it, BTLFilters has no Specified companion, so it appears
    ''' in every serialized request, filled or nil.
    ''' </summary>
    Private bTLFiltersField As mbDynamicFilters
    
    Private bTLNoOfExistingPropertiesField As Integer
    
    Private bTLNoOfExistingPropertiesFieldSpecified As Boolean
    
    ''' <summary>
    ''' BTLValueOfExistingProperties is an Integer, so the largest total it can hold is
    ''' Integer.MaxValue, 2147483647.
    ''' </summary>
    Private bTLValueOfExistingPropertiesField As Integer
    
    Private bTLValueOfExistingPropertiesFieldSpecified As Boolean
    
    ''' <summary>
    ''' Sent as-is. Nothing becomes a nil element, not an empty string.
    ''' </summary>
    Private brokerSortOrderField As String
    
    ''' <summary>
    ''' Features and Fees share Attributes' type but are separate references. Assigning one list
    ''' object to two properties writes the same contents under both element names.
    ''' </summary>
    Private featuresField As mbDynamicFilters
    
    Private feesField As mbDynamicFilters
    
    ''' <summary>
    ''' Boolean pair like AcceptHomeReportScotland. The value is written as the xsd:boolean text
    ''' true or false only while IncomeMultipleOverridesSpecified is True.
    ''' </summary>
    Private incomeMultipleOverridesField As Boolean
    
    Private incomeMultipleOverridesFieldSpecified As Boolean
    
    ''' <summary>
    ''' Integer written with invariant formatting, so 1500 goes out as 1500 with no group separator.
    ''' The paired flag decides whether it is written at all.
    ''' </summary>
    Private interestRateChargeField As Integer
    
    Private interestRateChargeFieldSpecified As Boolean
    
    Private letToBuyField As Boolean
    
    Private letToBuyFieldSpecified As Boolean
    
    ''' <summary>
    ''' Written as xsd:double with invariant formatting, so 1250.5 goes out as 1250.5 whatever the
    ''' desktop's regional settings.
    ''' </summary>
    Private maxMonthlyPaymentField As Double
    
    ''' <summary>
    ''' Flag for MaxMonthlyPayment. A deserialized object with this False leaves MaxMonthlyPayment
    ''' at 0.0, which is not a value the service sent.
    ''' </summary>
    Private maxMonthlyPaymentFieldSpecified As Boolean
    
    ''' <summary>
    ''' A Nullable with a Specified flag gives three outcomes. With the flag False the element is
    ''' omitted. With the flag True and Nothing it is written with xsi:nil="true". With the flag
    ''' True and 5 it is written as 5.
    ''' </summary>
    Private maxOverHangField As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' When the service sends MaxOverHang with xsi:nil="true", deserialization sets this flag True
    ''' and leaves the value Nothing, so all three outgoing cases survive a round trip.
    ''' </summary>
    Private maxOverHangFieldSpecified As Boolean
    
    ''' <summary>
    ''' Same three-way behaviour as MaxOverHang.
    ''' </summary>
    Private maxTieInPeriodField As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' Same role as MaxOverHangSpecified but independent of it, so MaxTieInPeriod can be sent while
    ''' MaxOverHang is omitted, or the reverse.
    ''' </summary>
    Private maxTieInPeriodFieldSpecified As Boolean
    
    ''' <summary>
    ''' Integer with a Specified flag and a default of 0, so an untouched object sends nothing here
    ''' unless NoOfYearsTAPCostSpecified is set.
    ''' </summary>
    Private noOfYearsTAPCostField As Integer
    
    Private noOfYearsTAPCostFieldSpecified As Boolean
    
    ''' <summary>
    ''' The last of the mbDynamicFilters members. Like the other four, it has no Specified flag and
    ''' is always emitted.
    ''' </summary>
    Private schemeStatusField As mbDynamicFilters
    
    ''' <summary>
    ''' SharedEquity, UseTermReduction and ViewRestrictedSchemes below each follow the same
    ''' value-plus-flag pairing as the other Booleans in this class.
    ''' </summary>
    Private sharedEquityField As Boolean
    
    Private sharedEquityFieldSpecified As Boolean
    
    Private useTermReductionField As Boolean
    
    Private useTermReductionFieldSpecified As Boolean
    
    ''' <summary>
    ''' Written as the enum member's name. A value that is not a defined member of mbEnum_Verified
    ''' makes serialization throw, which can only happen when VerifiedSpecified is True.
    ''' </summary>
    Private verifiedField As mbEnum_Verified
    
    Private verifiedFieldSpecified As Boolean
    
    Private viewRestrictedSchemesField As Boolean
    
    Private viewRestrictedSchemesFieldSpecified As Boolean
    
    ''' <summary>
    ''' Holds a value only. Whether it reaches the XML is decided entirely by
    ''' AcceptHomeReportScotlandSpecified.
    ''' </summary>
    Public Property AcceptHomeReportScotland() As Boolean
        Get
            Return Me.acceptHomeReportScotlandField
        End Get
        Set(ByVal value As Boolean)
            Me.acceptHomeReportScotlandField = value
        End Set
    End Property
    
    ''' <summary>
    ''' On deserialization XmlSerializer sets each Specified flag True when its element is present.
    ''' A deserialized object therefore reports which values the service actually sent.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AcceptHomeReportScotlandSpecified() As Boolean
        Get
            Return Me.acceptHomeReportScotlandFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.acceptHomeReportScotlandFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' On deserialization a nil Attributes element yields Nothing here, not an empty
    ''' mbDynamicFilters, so readers must check for Nothing before iterating.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Attributes() As mbDynamicFilters
        Get
            Return Me.attributesField
        End Get
        Set(ByVal value As mbDynamicFilters)
            Me.attributesField = value
        End Set
    End Property
    
    Public Property BTLExpectedMonthlyRentalIncome() As Integer
        Get
            Return Me.bTLExpectedMonthlyRentalIncomeField
        End Get
        Set(ByVal value As Integer)
            Me.bTLExpectedMonthlyRentalIncomeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. The serializer still reads it by name when
    ''' deciding whether to write BTLExpectedMonthlyRentalIncome.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property BTLExpectedMonthlyRentalIncomeSpecified() As Boolean
        Get
            Return Me.bTLExpectedMonthlyRentalIncomeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.bTLExpectedMonthlyRentalIncomeFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BTLFilters() As mbDynamicFilters
        Get
            Return Me.bTLFiltersField
        End Get
        Set(ByVal value As mbDynamicFilters)
            Me.bTLFiltersField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Negative counts are not rejected here and go out as written, so -1 becomes -1 when the flag
    ''' is set.
    ''' </summary>
    Public Property BTLNoOfExistingProperties() As Integer
        Get
            Return Me.bTLNoOfExistingPropertiesField
        End Get
        Set(ByVal value As Integer)
            Me.bTLNoOfExistingPropertiesField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property BTLNoOfExistingPropertiesSpecified() As Boolean
        Get
            Return Me.bTLNoOfExistingPropertiesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.bTLNoOfExistingPropertiesFieldSpecified = value
        End Set
    End Property
    
    Public Property BTLValueOfExistingProperties() As Integer
        Get
            Return Me.bTLValueOfExistingPropertiesField
        End Get
        Set(ByVal value As Integer)
            Me.bTLValueOfExistingPropertiesField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property BTLValueOfExistingPropertiesSpecified() As Boolean
        Get
            Return Me.bTLValueOfExistingPropertiesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.bTLValueOfExistingPropertiesFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BrokerSortOrder() As String
        Get
            Return Me.brokerSortOrderField
        End Get
        Set(ByVal value As String)
            Me.brokerSortOrderField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Features() As mbDynamicFilters
        Get
            Return Me.featuresField
        End Get
        Set(ByVal value As mbDynamicFilters)
            Me.featuresField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Fees() As mbDynamicFilters
        Get
            Return Me.feesField
        End Get
        Set(ByVal value As mbDynamicFilters)
            Me.feesField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Defaults to False, so with IncomeMultipleOverridesSpecified True an unassigned instance
    ''' sends false rather than an omitted element.
    ''' </summary>
    Public Property IncomeMultipleOverrides() As Boolean
        Get
            Return Me.incomeMultipleOverridesField
        End Get
        Set(ByVal value As Boolean)
            Me.incomeMultipleOverridesField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property IncomeMultipleOverridesSpecified() As Boolean
        Get
            Return Me.incomeMultipleOverridesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.incomeMultipleOverridesFieldSpecified = value
        End Set
    End Property
    
    Public Property InterestRateCharge() As Integer
        Get
            Return Me.interestRateChargeField
        End Get
        Set(ByVal value As Integer)
            Me.interestRateChargeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property InterestRateChargeSpecified() As Boolean
        Get
            Return Me.interestRateChargeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.interestRateChargeFieldSpecified = value
        End Set
    End Property
    
    Public Property LetToBuy() As Boolean
        Get
            Return Me.letToBuyField
        End Get
        Set(ByVal value As Boolean)
            Me.letToBuyField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property LetToBuySpecified() As Boolean
        Get
            Return Me.letToBuyFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.letToBuyFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Any Double, including fractions, is accepted without range checks. Zero or negative limits
    ''' are passed to the service unchanged.
    ''' </summary>
    Public Property MaxMonthlyPayment() As Double
        Get
            Return Me.maxMonthlyPaymentField
        End Get
        Set(ByVal value As Double)
            Me.maxMonthlyPaymentField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property MaxMonthlyPaymentSpecified() As Boolean
        Get
            Return Me.maxMonthlyPaymentFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.maxMonthlyPaymentFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The Nullable type is what makes the nil form possible; a plain Integer could not be written
    ''' as nil.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property MaxOverHang() As System.Nullable(Of Integer)
        Get
            Return Me.maxOverHangField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.maxOverHangField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property MaxOverHangSpecified() As Boolean
        Get
            Return Me.maxOverHangFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.maxOverHangFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' When reading back, check MaxTieInPeriodSpecified first and then HasValue. Specified False
    ''' means the element was absent, and HasValue False means the service sent nil.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property MaxTieInPeriod() As System.Nullable(Of Integer)
        Get
            Return Me.maxTieInPeriodField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.maxTieInPeriodField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property MaxTieInPeriodSpecified() As Boolean
        Get
            Return Me.maxTieInPeriodFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.maxTieInPeriodFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Option Strict Off lets a Double be assigned here. VB rounds it to the nearest whole number,
    ''' taking the even one on ties, so 2.5 is stored as 2 and 3.5 as 4.
    ''' </summary>
    Public Property NoOfYearsTAPCost() As Integer
        Get
            Return Me.noOfYearsTAPCostField
        End Get
        Set(ByVal value As Integer)
            Me.noOfYearsTAPCostField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property NoOfYearsTAPCostSpecified() As Boolean
        Get
            Return Me.noOfYearsTAPCostFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.noOfYearsTAPCostFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' On deserialization a missing SchemeStatus element leaves this Nothing, just as a nil one
    ''' does, because there is no flag to record presence.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property SchemeStatus() As mbDynamicFilters
        Get
            Return Me.schemeStatusField
        End Get
        Set(ByVal value As mbDynamicFilters)
            Me.schemeStatusField = value
        End Set
    End Property
    
    Public Property SharedEquity() As Boolean
        Get
            Return Me.sharedEquityField
        End Get
        Set(ByVal value As Boolean)
            Me.sharedEquityField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property SharedEquitySpecified() As Boolean
        Get
            Return Me.sharedEquityFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.sharedEquityFieldSpecified = value
        End Set
    End Property
    
    Public Property UseTermReduction() As Boolean
        Get
            Return Me.useTermReductionField
        End Get
        Set(ByVal value As Boolean)
            Me.useTermReductionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' With UseTermReduction this gives only two outgoing cases: the element is omitted, or it is
    ''' written as true or false. There is no nil form because the type is not Nullable.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property UseTermReductionSpecified() As Boolean
        Get
            Return Me.useTermReductionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.useTermReductionFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The field defaults to the enum value 0. If mbEnum_Verified has no member with that value,
    ''' setting only VerifiedSpecified to True leads to the throw described on the field.
    ''' </summary>
    Public Property Verified() As mbEnum_Verified
        Get
            Return Me.verifiedField
        End Get
        Set(ByVal value As mbEnum_Verified)
            Me.verifiedField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property VerifiedSpecified() As Boolean
        Get
            Return Me.verifiedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.verifiedFieldSpecified = value
        End Set
    End Property
    
    Public Property ViewRestrictedSchemes() As Boolean
        Get
            Return Me.viewRestrictedSchemesField
        End Get
        Set(ByVal value As Boolean)
            Me.viewRestrictedSchemesField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Defaults to False on a new instance, as every Specified flag here does, so a freshly
    ''' constructed filter serializes with none of its value-type members present.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ViewRestrictedSchemesSpecified() As Boolean
        Get
            Return Me.viewRestrictedSchemesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.viewRestrictedSchemesFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
