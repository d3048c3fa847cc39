' Models the financial part of an illustration for XmlSerializer: a top-level record of rates and
' totals, an ERC details block with its array of dated charge periods, an array of fees, and a
' ProcFee record with two third-party slots. Values nest one way. mbIllustrationFinancials owns
' the ERCDetails, Fees and ProcFee members, and mbIllustrationERCDetails owns the ERCs array.
' Every Double, Boolean, enum and date property has a paired Specified flag. XmlSerializer reads
' that flag to decide whether to write the element, and sets it when it finds the element on
' reading. String and object properties carry IsNullable instead, so Nothing becomes a nil
' element.
Namespace MBIntegration

    ''' <summary>
    ''' Holds the headline figures of one illustration. A Double defaults to 0, so an APR of 0 and
    ''' an APR never set look the same in memory, and only the matching Specified flag tells
    ''' XmlSerializer which case applies.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class mbIllustrationFinancials
        Inherits Object

        Private aPRField As Double

        ''' <summary>
        ''' Setting APR does not set this flag, so a caller must set both. For example, APR = 3.9
        ''' with APRSpecified False writes no APR element at all. Reading XML that has no APR
        ''' element leaves APR at 0 and this flag False.
        ''' </summary>
        Private aPRFieldSpecified As Boolean

        Private amountPerPoundField As Double

        Private amountPerPoundFieldSpecified As Boolean

        Private cashbackField As Double

        Private cashbackFieldSpecified As Boolean

        Private eRCDetailsField As mbIllustrationERCDetails

        ''' <summary>
        ''' Fees has no Specified flag because it is a reference. Nothing is written as a nil Fees
        ''' element and an empty array as an empty Fees element. Each entry is written as a child
        ''' element named after its type, in array order.
        ''' </summary>
        Private feesField() As mbIllustrationFee

        Private onePercentIncreaseField As Double

        Private onePercentIncreaseFieldSpecified As Boolean

        Private procFeeField As mbIllustrationProcFee

        Private totalAmountPayableField As Double

        Private totalAmountPayableFieldSpecified As Boolean

        Private totalFeesField As Double

        Private totalFeesFieldSpecified As Boolean

        ''' <summary>
        ''' With no XmlElement attribute, the element takes the property name and its value is
        ''' written as an xsd:double, but only while APRSpecified is True.
        ''' </summary>
        Public Property APR() As Double
            Get
                Return Me.aPRField
            End Get
            Set(ByVal value As Double)
                Me.aPRField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still pairs it with APR by
        ''' the member-name-plus-Specified pattern, so renaming either side breaks the pairing
        ''' without any error.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property APRSpecified() As Boolean
            Get
                Return Me.aPRFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.aPRFieldSpecified = value
            End Set
        End Property

        Public Property AmountPerPound() As Double
            Get
                Return Me.amountPerPoundField
            End Get
            Set(ByVal value As Double)
                Me.amountPerPoundField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AmountPerPoundSpecified() As Boolean
            Get
                Return Me.amountPerPoundFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.amountPerPoundFieldSpecified = value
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

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CashbackSpecified() As Boolean
            Get
                Return Me.cashbackFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cashbackFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' ERCDetails and ProcFee are nested records written as nil elements when Nothing. When
        ''' set, their own Specified flags decide which of their children appear.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property ERCDetails() As mbIllustrationERCDetails
            Get
                Return Me.eRCDetailsField
            End Get
            Set(ByVal value As mbIllustrationERCDetails)
                Me.eRCDetailsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> _
        Public Property Fees() As mbIllustrationFee()
            Get
                Return Me.feesField
            End Get
            Set(ByVal value As mbIllustrationFee())
                Me.feesField = value
            End Set
        End Property

        Public Property OnePercentIncrease() As Double
            Get
                Return Me.onePercentIncreaseField
            End Get
            Set(ByVal value As Double)
                Me.onePercentIncreaseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OnePercentIncreaseSpecified() As Boolean
            Get
                Return Me.onePercentIncreaseFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.onePercentIncreaseFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property ProcFee() As mbIllustrationProcFee
            Get
                Return Me.procFeeField
            End Get
            Set(ByVal value As mbIllustrationProcFee)
                Me.procFeeField = value
            End Set
        End Property

        ''' <summary>
        ''' TotalAmountPayable and TotalFees are stored values, not computed from Fees or ProcFee.
        ''' Nothing in this class keeps them in step, so a caller that changes Fees must set these
        ''' totals and their Specified flags itself.
        ''' </summary>
        Public Property TotalAmountPayable() As Double
            Get
                Return Me.totalAmountPayableField
            End Get
            Set(ByVal value As Double)
                Me.totalAmountPayableField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TotalAmountPayableSpecified() As Boolean
            Get
                Return Me.totalAmountPayableFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.totalAmountPayableFieldSpecified = value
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

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TotalFeesSpecified() As Boolean
            Get
                Return Me.totalFeesFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.totalFeesFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Groups the charge rules: a BasisOfCharge string, the array of dated charge periods and two
    ''' capped figures. Each of those Doubles has its own Specified flag.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class mbIllustrationERCDetails
        Inherits Object

        Private basisOfChargeField As String

        ''' <summary>
        ''' ERCs follows the same array rule as Fees. Nothing gives a nil ERCs element, an empty
        ''' array gives an empty one, and entries keep their array order in the XML.
        ''' </summary>
        Private eRCsField() As mbIllustrationERC

        Private maxChargeAmountField As Double

        Private maxChargeAmountFieldSpecified As Boolean

        Private maxChargeFeeField As Double

        Private maxChargeFeeFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property BasisOfCharge() As String
            Get
                Return Me.basisOfChargeField
            End Get
            Set(ByVal value As String)
                Me.basisOfChargeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> _
        Public Property ERCs() As mbIllustrationERC()
            Get
                Return Me.eRCsField
            End Get
            Set(ByVal value As mbIllustrationERC())
                Me.eRCsField = value
            End Set
        End Property

        ''' <summary>
        ''' MaxChargeAmount and MaxChargeFee are independent values. Setting one has no effect on
        ''' the other or on any period's MaxCharge.
        ''' </summary>
        Public Property MaxChargeAmount() As Double
            Get
                Return Me.maxChargeAmountField
            End Get
            Set(ByVal value As Double)
                Me.maxChargeAmountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MaxChargeAmountSpecified() As Boolean
            Get
                Return Me.maxChargeAmountFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.maxChargeAmountFieldSpecified = value
            End Set
        End Property

        Public Property MaxChargeFee() As Double
            Get
                Return Me.maxChargeFeeField
            End Get
            Set(ByVal value As Double)
                Me.maxChargeFeeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MaxChargeFeeSpecified() As Boolean
            Get
                Return Me.maxChargeFeeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.maxChargeFeeFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One dated charge period. Its dates are Nullable(Of Date) with both IsNullable and a
    ''' Specified flag, which gives each date three possible forms in the XML.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class mbIllustrationERC
        Inherits Object

        Private endDateField As System.Nullable(Of Date)

        Private endDateFieldSpecified As Boolean

        Private maxChargeField As Double

        Private maxChargeFieldSpecified As Boolean

        Private startDateField As System.Nullable(Of Date)

        Private startDateFieldSpecified As Boolean

        ''' <summary>
        ''' With EndDateSpecified False, the element is left out. With the flag True and EndDate
        ''' Nothing, it is written as nil. With the flag True and EndDate set, the date is written
        ''' as an xsd:dateTime. Reading maps these forms back the same way, so a nil end date stays
        ''' distinct from an absent one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property EndDate() As System.Nullable(Of Date)
            Get
                Return Me.endDateField
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                Me.endDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EndDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.endDateFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' MaxCharge is a plain Double per period and is written only when MaxChargeSpecified is
        ''' True.
        ''' </summary>
        Public Property MaxCharge() As Double
            Get
                Return Me.maxChargeField
            End Get
            Set(ByVal value As Double)
                Me.maxChargeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MaxChargeSpecified() As Boolean
            Get
                Return Me.maxChargeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.maxChargeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' StartDate follows the same three-form rule as EndDate. Nothing here checks that
        ''' StartDate falls before EndDate.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property StartDate() As System.Nullable(Of Date)
            Get
                Return Me.startDateField
            End Get
            Set(ByVal value As System.Nullable(Of Date))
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

    End Class

    ''' <summary>
    ''' One entry in the Fees array. The enum fields and AddedToLoan default to their zero values,
    ''' so without the Specified flags a False or an enum value of 0 could not be told apart from a
    ''' field never set.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class mbIllustrationFee
        Inherits Object

        Private addedToLoanField As Boolean

        Private addedToLoanFieldSpecified As Boolean

        Private amountField As Double

        Private amountFieldSpecified As Boolean

        ''' <summary>
        ''' IllustrationFeeType and Section are written as the enum member's XML name rather than
        ''' its number, and only when their Specified flags are True.
        ''' </summary>
        Private illustrationFeeTypeField As mbEnum_IllustrationFeeType

        Private illustrationFeeTypeFieldSpecified As Boolean

        Private nameField As String

        Private sectionField As mbEnum_IllustrationFeeSection

        Private sectionFieldSpecified As Boolean

        ''' <summary>
        ''' AddedToLoan False with AddedToLoanSpecified True writes an explicit false element. With
        ''' the flag False nothing is written, which a reader sees the same as a value never sent.
        ''' </summary>
        Public Property AddedToLoan() As Boolean
            Get
                Return Me.addedToLoanField
            End Get
            Set(ByVal value As Boolean)
                Me.addedToLoanField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AddedToLoanSpecified() As Boolean
            Get
                Return Me.addedToLoanFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.addedToLoanFieldSpecified = value
            End Set
        End Property

        Public Property Amount() As Double
            Get
                Return Me.amountField
            End Get
            Set(ByVal value As Double)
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

        Public Property IllustrationFeeType() As mbEnum_IllustrationFeeType
            Get
                Return Me.illustrationFeeTypeField
            End Get
            Set(ByVal value As mbEnum_IllustrationFeeType)
                Me.illustrationFeeTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IllustrationFeeTypeSpecified() As Boolean
            Get
                Return Me.illustrationFeeTypeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.illustrationFeeTypeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Name is the only string on a fee and has no Specified flag. Nothing is written as nil,
        ''' so every fee element carries a Name child.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(ByVal value As String)
                Me.nameField = value
            End Set
        End Property

        Public Property Section() As mbEnum_IllustrationFeeSection
            Get
                Return Me.sectionField
            End Get
            Set(ByVal value As mbEnum_IllustrationFeeSection)
                Me.sectionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property SectionSpecified() As Boolean
            Get
                Return Me.sectionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.sectionFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Holds the ProcFee figures: an amount repaid to the client, a total, a display switch, two
    ''' string references and two third-party slots.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class mbIllustrationProcFee
        Inherits Object

        ''' <summary>
        ''' AmountRepaidToClient and Total each have their own Specified flag, so one can be sent
        ''' without the other. For example, Total = 250 with TotalSpecified True and
        ''' AmountRepaidToClientSpecified False writes only a Total element.
        ''' </summary>
        Private amountRepaidToClientField As Double

        Private amountRepaidToClientFieldSpecified As Boolean

        ''' <summary>
        ''' DisplayExactAmount behaves like AddedToLoan: an explicit False reaches the XML only when
        ''' DisplayExactAmountSpecified is True.
        ''' </summary>
        Private displayExactAmountField As Boolean

        Private displayExactAmountFieldSpecified As Boolean

        Private payableToField As String

        Private quoteReferenceField As String

        ''' <summary>
        ''' ThirdParty1 and ThirdParty2 are two fixed slots, not an array. Either slot left as
        ''' Nothing is written as a nil element.
        ''' </summary>
        Private thirdParty1Field As mbIllustrationProcFeeThirdParty

        Private thirdParty2Field As mbIllustrationProcFeeThirdParty

        Private totalField As Double

        Private totalFieldSpecified As Boolean

        Public Property AmountRepaidToClient() As Double
            Get
                Return Me.amountRepaidToClientField
            End Get
            Set(ByVal value As Double)
                Me.amountRepaidToClientField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AmountRepaidToClientSpecified() As Boolean
            Get
                Return Me.amountRepaidToClientFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.amountRepaidToClientFieldSpecified = value
            End Set
        End Property

        Public Property DisplayExactAmount() As Boolean
            Get
                Return Me.displayExactAmountField
            End Get
            Set(ByVal value As Boolean)
                Me.displayExactAmountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DisplayExactAmountSpecified() As Boolean
            Get
                Return Me.displayExactAmountFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.displayExactAmountFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property PayableTo() As String
            Get
                Return Me.payableToField
            End Get
            Set(ByVal value As String)
                Me.payableToField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property QuoteReference() As String
            Get
                Return Me.quoteReferenceField
            End Get
            Set(ByVal value As String)
                Me.quoteReferenceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property ThirdParty1() As mbIllustrationProcFeeThirdParty
            Get
                Return Me.thirdParty1Field
            End Get
            Set(ByVal value As mbIllustrationProcFeeThirdParty)
                Me.thirdParty1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property ThirdParty2() As mbIllustrationProcFeeThirdParty
            Get
                Return Me.thirdParty2Field
            End Get
            Set(ByVal value As mbIllustrationProcFeeThirdParty)
                Me.thirdParty2Field = value
            End Set
        End Property

        ''' <summary>
        ''' Total is not derived from AmountRepaidToClient or the third-party slots. It holds
        ''' whatever the caller assigns and is written only when TotalSpecified is True.
        ''' </summary>
        Public Property Total() As Double
            Get
                Return Me.totalField
            End Get
            Set(ByVal value As Double)
                Me.totalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TotalSpecified() As Boolean
            Get
                Return Me.totalFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.totalFieldSpecified = value
            End Set
        End Property

    End Class

End Namespace
