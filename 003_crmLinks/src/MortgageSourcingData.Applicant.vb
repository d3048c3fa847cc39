' Holds one mortgage applicant's details as plain classes that XmlSerializer maps to and from
' nested XML elements. MortgageSourcingDataApplicant is the root and owns the client, dependants,
' addresses, employment and underwriting sub-objects. Every property is a field-backed get/set
' with no validation or derived logic, so values pass through unchanged in both directions.
' Optional value-typed members are paired with an XmlIgnore'd Boolean named after the member plus
' Specified; XmlSerializer reads that flag to decide whether to write the element and sets it to
' True when it reads one. Code that builds XML must set each flag along with its value, and code
' that reads XML must check the flag before trusting the value, because an absent element leaves
' the type's default behind.
Imports System.Xml.Serialization


''' <summary>
''' Holds the underwriting answers for one applicant: eight question members, two Decimal body
''' measurements, three SByte work figures, free-text manual work details and a work-at-heights
''' answer. Every member except ManualWorkDetails has a Specified flag, and every flag starts False,
''' so a freshly created instance serializes as an empty element until values and flags are set.
''' Nothing links related members, for example requiring ManualWorkDetails when PercentageManualWork
''' is above zero, or keeping the two percentages within 100 in total.
''' </summary>
<System.Serializable()> _
Public Class MortgageSourcingDataApplicantUnderwriting

    ' Private attributes
    Private convictionsField As MortgageSourcingDataApplicantUnderwritingConvictions
    ''' <summary>
    ''' Starts False. While it is False, XmlSerializer leaves Convictions out of the output even if
    ''' convictionsField holds an object. When reading, it becomes True only if a Convictions
    ''' element was present.
    ''' </summary>
    Private convictionsFieldSpecified As Boolean

    ''' <summary>
    ''' Each question member from Convictions to MedicalTreatmentAttention follows the same
    ''' value-plus-flag pattern. A new question needs a field, a Boolean flag, the value property
    ''' and a flag property marked XmlIgnore and named with the Specified suffix, or the serializer
    ''' will not gate it.
    ''' </summary>
    Private refusedCreditField As MortgageSourcingDataApplicantUnderwritingRefusedCredit
    Private refusedCreditFieldSpecified As Boolean

    Private countyCourtJudgementsField As MortgageSourcingDataApplicantUnderwritingCountyCourtJudgements
    Private countyCourtJudgementsFieldSpecified As Boolean

    Private arrearsField As MortgageSourcingDataApplicantUnderwritingArrears
    Private arrearsFieldSpecified As Boolean

    Private insuranceSufferedLossField As MortgageSourcingDataApplicantUnderwritingInsuranceSufferedLoss
    Private insuranceSufferedLossFieldSpecified As Boolean

    Private insuranceRefusedField As MortgageSourcingDataApplicantUnderwritingInsuranceRefused
    Private insuranceRefusedFieldSpecified As Boolean

    Private sportsorPastimesField As MortgageSourcingDataApplicantUnderwritingSportsorPastimes
    Private sportsorPastimesFieldSpecified As Boolean

    Private medicalTreatmentAttentionField As MortgageSourcingDataApplicantUnderwritingMedicalTreatmentAttention
    Private medicalTreatmentAttentionFieldSpecified As Boolean

    ''' <summary>
    ''' Decimal keeps fractions exactly. XmlSerializer writes it with culture-invariant formatting,
    ''' so 5.75 always appears as 5.75 and never with a comma separator, whatever the machine's
    ''' regional settings.
    ''' </summary>
    Private heightFeetField As Decimal
    Private heightFeetFieldSpecified As Boolean

    ''' <summary>
    ''' Gated by its own flag, like HeightFeet. A weight of 0 with WeightStoneSpecified True is
    ''' written as 0, while a False flag writes nothing, so the flag and not the value tells absence
    ''' apart from zero.
    ''' </summary>
    Private weightStoneField As Decimal
    Private weightStoneFieldSpecified As Boolean

    ''' <summary>
    ''' SByte holds -128 to 127, which covers 0 to 100, and nothing here rejects negative values.
    ''' Converting a wider number such as an Integer 150 into SByte throws OverflowException before
    ''' the setter is reached.
    ''' </summary>
    Private percentageSupervisoryWorkField As SByte
    Private percentageSupervisoryWorkFieldSpecified As Boolean

    Private percentageManualWorkField As SByte
    Private percentageManualWorkFieldSpecified As Boolean

    ''' <summary>
    ''' This is the only member of the class without a Specified flag. As a String it is left out of
    ''' the XML while Nothing, and it is written once it holds any string, including an empty one,
    ''' which appears as an empty element.
    ''' </summary>
    Private manualWorkDetailsField As String

    ''' <summary>
    ''' SByte caps this at 127, so a weekly figure above that cannot be stored, and converting a
    ''' larger source value throws OverflowException.
    ''' </summary>
    Private hoursWorkedWeekField As SByte
    Private hoursWorkedWeekFieldSpecified As Boolean

    Private workHeights30FeetField As MortgageSourcingDataApplicantUnderwritingWorkHeights30Feet
    Private workHeights30FeetFieldSpecified As Boolean

    ' Public xml interface
    Public Property Convictions() As MortgageSourcingDataApplicantUnderwritingConvictions
        Get
            Return convictionsField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantUnderwritingConvictions)
            convictionsField = Value
        End Set
    End Property
    ''' <summary>
    ''' XmlIgnore keeps the flag itself from becoming an element. XmlSerializer still finds it
    ''' through the Specified name suffix and uses it to gate Convictions.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ConvictionsSpecified() As Boolean
        Get
            Return convictionsFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            convictionsFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property RefusedCredit() As MortgageSourcingDataApplicantUnderwritingRefusedCredit
        Get
            Return refusedCreditField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantUnderwritingRefusedCredit)
            refusedCreditField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property RefusedCreditSpecified() As Boolean
        Get
            Return refusedCreditFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            refusedCreditFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property CountyCourtJudgements() As MortgageSourcingDataApplicantUnderwritingCountyCourtJudgements
        Get
            Return countyCourtJudgementsField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantUnderwritingCountyCourtJudgements)
            countyCourtJudgementsField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property CountyCourtJudgementsSpecified() As Boolean
        Get
            Return countyCourtJudgementsFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            countyCourtJudgementsFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Arrears() As MortgageSourcingDataApplicantUnderwritingArrears
        Get
            Return arrearsField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantUnderwritingArrears)
            arrearsField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ArrearsSpecified() As Boolean
        Get
            Return arrearsFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            arrearsFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property InsuranceSufferedLoss() As MortgageSourcingDataApplicantUnderwritingInsuranceSufferedLoss
        Get
            Return insuranceSufferedLossField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantUnderwritingInsuranceSufferedLoss)
            insuranceSufferedLossField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property InsuranceSufferedLossSpecified() As Boolean
        Get
            Return insuranceSufferedLossFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            insuranceSufferedLossFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property InsuranceRefused() As MortgageSourcingDataApplicantUnderwritingInsuranceRefused
        Get
            Return insuranceRefusedField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantUnderwritingInsuranceRefused)
            insuranceRefusedField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property InsuranceRefusedSpecified() As Boolean
        Get
            Return insuranceRefusedFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            insuranceRefusedFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property SportsorPastimes() As MortgageSourcingDataApplicantUnderwritingSportsorPastimes
        Get
            Return sportsorPastimesField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantUnderwritingSportsorPastimes)
            sportsorPastimesField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property SportsorPastimesSpecified() As Boolean
        Get
            Return sportsorPastimesFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            sportsorPastimesFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property MedicalTreatmentAttention() As MortgageSourcingDataApplicantUnderwritingMedicalTreatmentAttention
        Get
            Return medicalTreatmentAttentionField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantUnderwritingMedicalTreatmentAttention)
            medicalTreatmentAttentionField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property MedicalTreatmentAttentionSpecified() As Boolean
        Get
            Return medicalTreatmentAttentionFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            medicalTreatmentAttentionFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property HeightFeet() As Decimal
        Get
            ' Setting HeightFeet alone does not put it in the XML. For example, HeightFeet = 5.5
            ' with HeightFeetSpecified left False produces no HeightFeet element, so both must be
            ' assigned together.
            Return heightFeetField
        End Get
        Set(ByVal Value As Decimal)
            heightFeetField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property HeightFeetSpecified() As Boolean
        Get
            Return heightFeetFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            heightFeetFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property WeightStone() As Decimal
        Get
            Return weightStoneField
        End Get
        Set(ByVal Value As Decimal)
            weightStoneField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property WeightStoneSpecified() As Boolean
        Get
            Return weightStoneFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            weightStoneFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property PercentageSupervisoryWork() As SByte
        Get
            ' CLSCompliant(False) is needed because SByte is outside the Common Language
            ' Specification, so languages without signed bytes may not consume this property.
            ' XmlSerializer maps SByte to the signed xs:byte type.
            Return percentageSupervisoryWorkField
        End Get
        Set(ByVal Value As SByte)
            percentageSupervisoryWorkField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property PercentageSupervisoryWorkSpecified() As Boolean
        Get
            Return percentageSupervisoryWorkFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            percentageSupervisoryWorkFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property PercentageManualWork() As SByte
        Get
            Return percentageManualWorkField
        End Get
        Set(ByVal Value As SByte)
            percentageManualWorkField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property PercentageManualWorkSpecified() As Boolean
        Get
            Return percentageManualWorkFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            percentageManualWorkFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property ManualWorkDetails() As String
        Get
            Return manualWorkDetailsField
        End Get
        Set(ByVal Value As String)
            manualWorkDetailsField = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property HoursWorkedWeek() As SByte
        Get
            Return hoursWorkedWeekField
        End Get
        Set(ByVal Value As SByte)
            hoursWorkedWeekField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property HoursWorkedWeekSpecified() As Boolean
        Get
            Return hoursWorkedWeekFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            hoursWorkedWeekFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property WorkHeights30Feet() As MortgageSourcingDataApplicantUnderwritingWorkHeights30Feet
        Get
            Return workHeights30FeetField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantUnderwritingWorkHeights30Feet)
            workHeights30FeetField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property WorkHeights30FeetSpecified() As Boolean
        Get
            Return workHeights30FeetFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            workHeights30FeetFieldSpecified = Value
        End Set
    End Property
End Class


''' <summary>
''' Holds contact details for an applicant's previous employer: a name, a contact person, an Address
''' and three contact strings. None of its members has a Specified flag, so each is written only
''' while it is not Nothing, and an unset member simply drops out of the XML. The employed-employer
''' class repeats the same six members, but the two are separate types, so an instance of one cannot
''' be assigned where the other is expected.
''' </summary>
<System.Serializable()> _
Public Class MortgageSourcingDataApplicantEmploymentPreviousEmployer

    ' Private attributes
    Private nameField As String
    Private contactNameField As String
    Private addressField As Address
    Private telephoneNoField As String
    Private faxNoField As String
    ''' <summary>
    ''' Stored as free text. No format check happens here, so whatever string is assigned or read
    ''' from XML passes through unchanged.
    ''' </summary>
    Private emailAddressField As String

    ' Public xml interface
    Public Property Name() As String
        Get
            Return nameField
        End Get
        Set(ByVal Value As String)
            nameField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property ContactName() As String
        Get
            Return contactNameField
        End Get
        Set(ByVal Value As String)
            contactNameField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Address() As Address
        Get
            Return addressField
        End Get
        Set(ByVal Value As Address)
            addressField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property TelephoneNo() As String
        Get
            Return telephoneNoField
        End Get
        Set(ByVal Value As String)
            telephoneNoField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property FaxNo() As String
        Get
            Return faxNoField
        End Get
        Set(ByVal Value As String)
            faxNoField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property EmailAddress() As String
        Get
            Return emailAddressField
        End Get
        Set(ByVal Value As String)
            emailAddressField = Value
        End Set
    End Property
End Class


''' <summary>
''' Holds accountant details for a self-employed applicant; its one use here is the SelfEmployed
''' class's Accountant property. It mirrors the employer classes but has FirmName in place of
''' ContactName. Like them it has no Specified flags, so each member appears in the XML only while
''' it holds a value.
''' </summary>
<System.Serializable()> _
Public Class MortgageSourcingDataApplicantEmploymentSelfEmployedAccountant

    ' Private attributes
    Private firmNameField As String
    Private nameField As String
    Private addressField As Address
    Private telephoneNoField As String
    Private faxNoField As String
    Private emailAddressField As String

    ' Public xml interface
    Public Property FirmName() As String
        Get
            Return firmNameField
        End Get
        Set(ByVal Value As String)
            firmNameField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Name() As String
        Get
            Return nameField
        End Get
        Set(ByVal Value As String)
            nameField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Address() As Address
        Get
            Return addressField
        End Get
        Set(ByVal Value As Address)
            addressField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property TelephoneNo() As String
        Get
            Return telephoneNoField
        End Get
        Set(ByVal Value As String)
            telephoneNoField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property FaxNo() As String
        Get
            Return faxNoField
        End Get
        Set(ByVal Value As String)
            faxNoField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property EmailAddress() As String
        Get
            Return emailAddressField
        End Get
        Set(ByVal Value As String)
            emailAddressField = Value
        End Set
    End Property
End Class


''' <summary>
''' Holds business details for a self-employed applicant: the date the business was established,
''' trading name, address, nature of business, VAT number as raw bytes, accountant and an Income
''' object. The date is the only value-typed member, so it is the only one with a Specified flag;
''' the others drop out of the XML while Nothing. SerializableAttribute is the same attribute
''' written as Serializable on earlier classes. This class sits beside Employed, not inside it, and
''' nothing stops both from being filled for one applicant.
''' </summary>
<System.SerializableAttribute()> _
Public Class MortgageSourcingDataApplicantEmploymentSelfEmployed

    ' Private attributes
    Private businessEstablishedDateField As DateTime
    Private businessEstablishedDateFieldSpecified As Boolean

    Private tradingNameField As String
    Private addressField As Address
    Private natureOfBusinessField As String
    ''' <summary>
    ''' hexBinary writes each byte as two hex digits: for example, bytes &amp;H0A and &amp;HFF
    ''' become the text 0AFF, and reading turns that text back into the same two bytes. A Nothing
    ''' array writes no element at all.
    ''' </summary>
    Private vATNoField() As Byte
    Private accountantField As MortgageSourcingDataApplicantEmploymentSelfEmployedAccountant
    Private incomeField As Income

    ' Public xml interface
    <XmlElement(DataType:="date")> _
    Public Property BusinessEstablishedDate() As DateTime
        Get
            Return businessEstablishedDateField
        End Get
        Set(ByVal Value As DateTime)
            businessEstablishedDateField = Value
        End Set
    End Property
    <XmlIgnore()> _
    Public Property BusinessEstablishedDateSpecified() As Boolean
        Get
            Return businessEstablishedDateFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            businessEstablishedDateFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property TradingName() As String
        Get
            Return tradingNameField
        End Get
        Set(ByVal Value As String)
            tradingNameField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Address() As Address
        Get
            Return addressField
        End Get
        Set(ByVal Value As Address)
            addressField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property NatureOfBusiness() As String
        Get
            Return natureOfBusinessField
        End Get
        Set(ByVal Value As String)
            natureOfBusinessField = Value
        End Set
    End Property

    ' Public xml interface
    <XmlElement(DataType:="hexBinary")> _
    Public Property VATNo() As Byte()
        Get
            ' Returns the stored array itself, not a copy. Changing its elements through the
            ' returned reference changes what is serialized later.
            Return vATNoField
        End Get
        Set(ByVal Value As Byte())
            vATNoField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Accountant() As MortgageSourcingDataApplicantEmploymentSelfEmployedAccountant
        Get
            Return accountantField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantEmploymentSelfEmployedAccountant)
            accountantField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Income() As Income
        Get
            Return incomeField
        End Get
        Set(ByVal Value As Income)
            incomeField = Value
        End Set
    End Property
End Class


''' <summary>
''' Holds the current employer's contact block for an employed applicant and is used through the
''' Employed class's Employer property. Its six members match the previous-employer class one for
''' one. All are reference-typed and have no Specified flags, so each is written only when set.
''' </summary>
<System.SerializableAttribute()> _
Public Class MortgageSourcingDataApplicantEmploymentEmployedEmployer

    ' Private attributes
    Private nameField As String
    Private contactNameField As String
    Private addressField As Address
    Private telephoneNoField As String
    Private faxNoField As String
    Private emailAddressField As String

    ' Public xml interface
    Public Property Name() As String
        Get
            Return nameField
        End Get
        Set(ByVal Value As String)
            nameField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property ContactName() As String
        Get
            Return contactNameField
        End Get
        Set(ByVal Value As String)
            contactNameField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Address() As Address
        Get
            Return addressField
        End Get
        Set(ByVal Value As Address)
            addressField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property TelephoneNo() As String
        Get
            Return telephoneNoField
        End Get
        Set(ByVal Value As String)
            telephoneNoField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property FaxNo() As String
        Get
            Return faxNoField
        End Get
        Set(ByVal Value As String)
            faxNoField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property EmailAddress() As String
        Get
            Return emailAddressField
        End Get
        Set(ByVal Value As String)
            emailAddressField = Value
        End Set
    End Property
End Class


''' <summary>
''' Holds current job details for an employed applicant: occupation text, the start date, length of
''' service split into years and months, retirement age, the employer contact block and Income. The
''' four value-typed members each have a Specified flag. The service figures are stored as given and
''' are never worked out from the start date, so the two can disagree unless the caller keeps them
''' in step.
''' </summary>
<System.SerializableAttribute()> _
Public Class MortgageSourcingDataApplicantEmploymentEmployed

    ' Private attributes
    Private occupationField As String
    ''' <summary>
    ''' Written as a date only through DataType:="date". While its flag is False the element is left
    ''' out, and reading XML that lacks it leaves DateTime.MinValue, the default for an unset
    ''' DateTime.
    ''' </summary>
    Private dateCurrentEmploymentStartedField As DateTime
    Private dateCurrentEmploymentStartedFieldSpecified As Boolean

    ''' <summary>
    ''' Years and months are kept apart and not normalised. For example, 3 years and 14 months stays
    ''' as 3 and 14 rather than becoming 4 and 2, and each part needs its own flag set before it is
    ''' written.
    ''' </summary>
    Private currentServiceYearsField As SByte
    Private currentServiceYearsFieldSpecified As Boolean

    Private currentServiceMonthsField As SByte
    Private currentServiceMonthsFieldSpecified As Boolean

    ''' <summary>
    ''' SByte caps the age at 127. A flag left False drops the element even when a nonzero age has
    ''' been assigned.
    ''' </summary>
    Private retirementAgeField As SByte
    Private retirementAgeFieldSpecified As Boolean

    Private employerField As MortgageSourcingDataApplicantEmploymentEmployedEmployer
    Private incomeField As Income

    ' Public xml interface
    Public Property Occupation() As String
        Get
            Return occupationField
        End Get
        Set(ByVal Value As String)
            occupationField = Value
        End Set
    End Property

    ' Public xml interface
    <XmlElement(DataType:="date")> _
    Public Property DateCurrentEmploymentStarted() As DateTime
        Get
            Return dateCurrentEmploymentStartedField
        End Get
        Set(ByVal Value As DateTime)
            dateCurrentEmploymentStartedField = Value
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DateCurrentEmploymentStartedSpecified() As Boolean
        Get
            Return dateCurrentEmploymentStartedFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            dateCurrentEmploymentStartedFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property CurrentServiceYears() As SByte
        Get
            Return currentServiceYearsField
        End Get
        Set(ByVal Value As SByte)
            currentServiceYearsField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property CurrentServiceYearsSpecified() As Boolean
        Get
            Return currentServiceYearsFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            currentServiceYearsFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property CurrentServiceMonths() As SByte
        Get
            Return currentServiceMonthsField
        End Get
        Set(ByVal Value As SByte)
            currentServiceMonthsField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property CurrentServiceMonthsSpecified() As Boolean
        Get
            Return currentServiceMonthsFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            currentServiceMonthsFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property RetirementAge() As SByte
        Get
            Return retirementAgeField
        End Get
        Set(ByVal Value As SByte)
            retirementAgeField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property RetirementAgeSpecified() As Boolean
        Get
            Return retirementAgeFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            retirementAgeFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Employer() As MortgageSourcingDataApplicantEmploymentEmployedEmployer
        Get
            Return employerField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantEmploymentEmployedEmployer)
            employerField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Income() As Income
        Get
            Return incomeField
        End Get
        Set(ByVal Value As Income)
            incomeField = Value
        End Set
    End Property
End Class


''' <summary>
''' Holds the employment block for one applicant: status and type as free text, national insurance
''' and tax identifiers, an occupation class, and three optional sub-objects for employed,
''' self-employed and previous-employer details. Status and Type are not checked against any fixed
''' list, and no code here ties them to which sub-object is filled. A consumer therefore decides
''' from the data itself which branches apply. Each sub-object is left out of the XML while Nothing.
''' </summary>
<System.SerializableAttribute()> _
Public Class MortgageSourcingDataApplicantEmployment

    ' Private attributes
    Private statusField As String
    ''' <summary>
    ''' Held exactly as entered; no format or check-character test happens here.
    ''' </summary>
    Private clientNationalInsuranceNoField As String
    Private typeField As String
    Private taxOfficeField As String
    Private taxReferenceNoField As String

    ''' <summary>
    ''' This is the only value-typed member here, so it is the only one that needs a Specified flag.
    ''' An unset class reads back as 0 with OccupationClassSpecified False, which is how absence is
    ''' told apart from a genuine 0.
    ''' </summary>
    Private occupationClassField As SByte
    Private occupationClassFieldSpecified As Boolean

    ''' <summary>
    ''' The three sub-objects are independent fields, and setting one does not clear the others. An
    ''' applicant can therefore carry Employed, SelfEmployed and PreviousEmployer at the same time.
    ''' </summary>
    Private employedField As MortgageSourcingDataApplicantEmploymentEmployed
    Private selfEmployedField As MortgageSourcingDataApplicantEmploymentSelfEmployed
    Private previousEmployerField As MortgageSourcingDataApplicantEmploymentPreviousEmployer

    ' Public xml interface
    Public Property Status() As String
        Get
            Return statusField
        End Get
        Set(ByVal Value As String)
            statusField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property ClientNationalInsuranceNo() As String
        Get
            Return clientNationalInsuranceNoField
        End Get
        Set(ByVal Value As String)
            clientNationalInsuranceNoField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Type() As String
        Get
            Return typeField
        End Get
        Set(ByVal Value As String)
            typeField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property TaxOffice() As String
        Get
            Return taxOfficeField
        End Get
        Set(ByVal Value As String)
            taxOfficeField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property TaxReferenceNo() As String
        Get
            Return taxReferenceNoField
        End Get
        Set(ByVal Value As String)
            taxReferenceNoField = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property OccupationClass() As SByte
        Get
            Return occupationClassField
        End Get
        Set(ByVal Value As SByte)
            occupationClassField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property OccupationClassSpecified() As Boolean
        Get
            Return occupationClassFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            occupationClassFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Employed() As MortgageSourcingDataApplicantEmploymentEmployed
        Get
            Return employedField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantEmploymentEmployed)
            employedField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property SelfEmployed() As MortgageSourcingDataApplicantEmploymentSelfEmployed
        Get
            Return selfEmployedField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantEmploymentSelfEmployed)
            selfEmployedField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property PreviousEmployer() As MortgageSourcingDataApplicantEmploymentPreviousEmployer
        Get
            Return previousEmployerField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantEmploymentPreviousEmployer)
            previousEmployerField = Value
        End Set
    End Property
End Class


''' <summary>
''' Holds one prior address with a phone number and how long the applicant lived there, split into
''' Years and Months. Only one previous address fits, because the applicant holds a single reference
''' here rather than an array as it does for Dependant. Each duration part carries its own Specified
''' flag and is stored without normalising, so 1 year 18 months remains 1 and 18.
''' </summary>
<System.SerializableAttribute()> _
Public Class MortgageSourcingDataApplicantPreviousAddress

    ' Private attributes
    Private addressField As Address
    Private telephoneNoField As String
    ''' <summary>
    ''' For example, Years = 2 and Months = 6 with both flags True writes both elements. With only
    ''' YearsSpecified True, Months is left out, and on reading it comes back as 0 with its flag
    ''' False.
    ''' </summary>
    Private yearsField As SByte
    Private yearsFieldSpecified As Boolean

    Private monthsField As SByte
    Private monthsFieldSpecified As Boolean

    ' Public xml interface
    Public Property Address() As Address
        Get
            Return addressField
        End Get
        Set(ByVal Value As Address)
            addressField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property TelephoneNo() As String
        Get
            Return telephoneNoField
        End Get
        Set(ByVal Value As String)
            telephoneNoField = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property Years() As SByte
        Get
            Return yearsField
        End Get
        Set(ByVal Value As SByte)
            yearsField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property YearsSpecified() As Boolean
        Get
            Return yearsFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            yearsFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property Months() As SByte
        Get
            Return monthsField
        End Get
        Set(ByVal Value As SByte)
            monthsField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property MonthsSpecified() As Boolean
        Get
            Return monthsFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            monthsFieldSpecified = Value
        End Set
    End Property
End Class


''' <summary>
''' Holds the current address block: an Address, daytime, evening and mobile phone numbers, an
''' email, the date moved in and a residential status. DateMoved is the only value-typed member and
''' so the only one gated by a Specified flag. Every string and the Address drop out of the XML
''' while Nothing.
''' </summary>
<System.SerializableAttribute()> _
Public Class MortgageSourcingDataApplicantPresentAddress

    ' Private attributes
    Private addressField As Address
    Private daytimeTelephoneNoField As String
    Private eveningTelephoneNoField As String
    Private mobileTelephoneNoField As String
    Private clientEmailAddressField As String
    ''' <summary>
    ''' DataType:="date" writes only the calendar date, so any time of day set here is lost on a
    ''' round trip. Until DateMovedSpecified is True the element is not written at all.
    ''' </summary>
    Private dateMovedField As DateTime
    Private dateMovedFieldSpecified As Boolean

    ''' <summary>
    ''' Free text; no fixed list of statuses is enforced here.
    ''' </summary>
    Private residentialStatusField As String

    ' Public xml interface
    Public Property Address() As Address
        Get
            Return addressField
        End Get
        Set(ByVal Value As Address)
            addressField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property DaytimeTelephoneNo() As String
        Get
            Return daytimeTelephoneNoField
        End Get
        Set(ByVal Value As String)
            daytimeTelephoneNoField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property EveningTelephoneNo() As String
        Get
            Return eveningTelephoneNoField
        End Get
        Set(ByVal Value As String)
            eveningTelephoneNoField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property MobileTelephoneNo() As String
        Get
            Return mobileTelephoneNoField
        End Get
        Set(ByVal Value As String)
            mobileTelephoneNoField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property ClientEmailAddress() As String
        Get
            Return clientEmailAddressField
        End Get
        Set(ByVal Value As String)
            clientEmailAddressField = Value
        End Set
    End Property

    ' Public xml interface
    <XmlElement(DataType:="date")> _
    Public Property DateMoved() As DateTime
        Get
            Return dateMovedField
        End Get
        Set(ByVal Value As DateTime)
            dateMovedField = Value
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DateMovedSpecified() As Boolean
        Get
            Return dateMovedFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            dateMovedFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property ResidentialStatus() As String
        Get
            Return residentialStatusField
        End Get
        Set(ByVal Value As String)
            residentialStatusField = Value
        End Set
    End Property
End Class


''' <summary>
''' Holds one dependant of the applicant: name, date of birth, age and relationship. DateOfBirth and
''' Age are both kept, each with its own Specified flag, and nothing derives one from the other. A
''' caller may send either, both or neither, and the two need not agree.
''' </summary>
<System.SerializableAttribute()> _
Public Class MortgageSourcingDataApplicantDependant

    ' Private attributes
    Private nameField As String
    ''' <summary>
    ''' Without its flag set, this date is not written even when assigned. Reading XML that lacks
    ''' the element leaves DateTime.MinValue with the flag False.
    ''' </summary>
    Private dateOfBirthField As DateTime
    Private dateOfBirthFieldSpecified As Boolean

    Private ageField As SByte
    Private ageFieldSpecified As Boolean

    Private relationshipField As String

    ' Public xml interface
    Public Property Name() As String
        Get
            Return nameField
        End Get
        Set(ByVal Value As String)
            nameField = Value
        End Set
    End Property

    ' Public xml interface
    <XmlElement(DataType:="date")> _
    Public Property DateOfBirth() As DateTime
        Get
            Return dateOfBirthField
        End Get
        Set(ByVal Value As DateTime)
            dateOfBirthField = Value
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DateOfBirthSpecified() As Boolean
        Get
            Return dateOfBirthFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            dateOfBirthFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property Age() As SByte
        Get
            Return ageField
        End Get
        Set(ByVal Value As SByte)
            ageField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property AgeSpecified() As Boolean
        Get
            Return ageFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            ageFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Relationship() As String
        Get
            Return relationshipField
        End Get
        Set(ByVal Value As String)
            relationshipField = Value
        End Set
    End Property
End Class


''' <summary>
''' Holds the applicant's personal details: title, names, date of birth, age next birthday, marital
''' status, sex, smoker answer, nationality, a relationship-to-applicant string and number of
''' dependants. Unlike the date members in other classes, DateOfBirth has no Specified flag, so it
''' is always written; an object that never had it set sends DateTime.MinValue. Sex also has no
''' flag, so only its own value decides whether it appears, whereas Smoker is gated by
''' SmokerSpecified.
''' </summary>
<System.SerializableAttribute()> _
Public Class MortgageSourcingDataApplicantClient

    ' Private attributes
    Private titleField As String
    Private forenameField As String
    Private surnameField As String
    Private previousSurnameField As String
    ''' <summary>
    ''' Written as a date only through DataType:="date", so any time of day is dropped on output.
    ''' </summary>
    Private dateOfBirthField As DateTime
    ''' <summary>
    ''' Stored as given and never computed from DateOfBirth. For example, the birth date could imply
    ''' 40 next birthday while this holds 39, and no code here notices.
    ''' </summary>
    Private ageNextBirthdayField As SByte
    Private ageNextBirthdayFieldSpecified As Boolean

    Private maritalStatusField As String
    Private sexField As MortgageSourcingDataApplicantClientSex
    ''' <summary>
    ''' Gated by SmokerSpecified, so the smoker answer can be left out entirely rather than sent as
    ''' the type's default value.
    ''' </summary>
    Private smokerField As MortgageSourcingDataApplicantClientSmoker
    Private smokerFieldSpecified As Boolean

    Private nationalityField As String
    Private relationshipApplicantField As String
    ''' <summary>
    ''' This count is kept apart from the Dependant array on MortgageSourcingDataApplicant. Setting
    ''' it to 2 does not create two Dependant entries, and filling the array does not update it.
    ''' </summary>
    Private numberOfDependantsField As SByte
    Private numberOfDependantsFieldSpecified As Boolean

    ' Public xml interface
    Public Property Title() As String
        Get
            Return titleField
        End Get
        Set(ByVal Value As String)
            titleField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Forename() As String
        Get
            Return forenameField
        End Get
        Set(ByVal Value As String)
            forenameField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Surname() As String
        Get
            Return surnameField
        End Get
        Set(ByVal Value As String)
            surnameField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property PreviousSurname() As String
        Get
            Return previousSurnameField
        End Get
        Set(ByVal Value As String)
            previousSurnameField = Value
        End Set
    End Property

    ' Public xml interface
    <XmlElement(DataType:="date")> _
    Public Property DateOfBirth() As DateTime
        Get
            Return dateOfBirthField
        End Get
        Set(ByVal Value As DateTime)
            dateOfBirthField = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property AgeNextBirthday() As SByte
        Get
            Return ageNextBirthdayField
        End Get
        Set(ByVal Value As SByte)
            ageNextBirthdayField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property AgeNextBirthdaySpecified() As Boolean
        Get
            Return ageNextBirthdayFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            ageNextBirthdayFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property MaritalStatus() As String
        Get
            Return maritalStatusField
        End Get
        Set(ByVal Value As String)
            maritalStatusField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Sex() As MortgageSourcingDataApplicantClientSex
        Get
            Return sexField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantClientSex)
            sexField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Smoker() As MortgageSourcingDataApplicantClientSmoker
        Get
            Return smokerField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantClientSmoker)
            smokerField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property SmokerSpecified() As Boolean
        Get
            Return smokerFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            smokerFieldSpecified = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Nationality() As String
        Get
            Return nationalityField
        End Get
        Set(ByVal Value As String)
            nationalityField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property RelationshipApplicant() As String
        Get
            Return relationshipApplicantField
        End Get
        Set(ByVal Value As String)
            relationshipApplicantField = Value
        End Set
    End Property

    ' Public xml interface
    <System.CLSCompliant(False)> _
    Public Property NumberOfDependants() As SByte
        Get
            Return numberOfDependantsField
        End Get
        Set(ByVal Value As SByte)
            numberOfDependantsField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property NumberOfDependantsSpecified() As Boolean
        Get
            Return numberOfDependantsFieldSpecified
        End Get
        Set(ByVal Value As Boolean)
            numberOfDependantsFieldSpecified = Value
        End Set
    End Property
End Class


''' <summary>
''' Root record for one applicant. It ties together the customer reference, client details,
''' dependants, present and previous addresses, employment, underwriting, bank, existing mortgage,
''' financial, landlord and doctor blocks. Every member is reference-typed, so none has a Specified
''' flag and each is written only when not Nothing. No constructor or getter creates a sub-object on
''' demand, so the caller must create and attach each one; reading Client.Surname on a fresh
''' instance throws NullReferenceException because Client is still Nothing.
''' </summary>
<System.SerializableAttribute()> _
Public Class MortgageSourcingDataApplicant

    ' Private attributes
    Private customerReferenceField As String
    Private clientField As MortgageSourcingDataApplicantClient
    ''' <summary>
    ''' Because of XmlElement("Dependant"), the array is written as repeated Dependant elements
    ''' directly under the applicant, with no wrapping list element. Two entries give two sibling
    ''' Dependant elements, and Nothing or an empty array gives none. When reading, every Dependant
    ''' element found is collected into the array.
    ''' </summary>
    Private dependantField() As MortgageSourcingDataApplicantDependant
    Private presentAddressField As MortgageSourcingDataApplicantPresentAddress
    ''' <summary>
    ''' A single reference, so only one previous address can be carried per applicant; assigning
    ''' another replaces the first.
    ''' </summary>
    Private previousAddressField As MortgageSourcingDataApplicantPreviousAddress
    Private employmentField As MortgageSourcingDataApplicantEmployment
    Private underwritingField As MortgageSourcingDataApplicantUnderwriting
    Private bankField As MortgageSourcingDataApplicantBank
    Private existingMortgageField As MortgageSourcingDataApplicantExistingMortgage
    Private financialField As MortgageSourcingDataApplicantFinancial
    Private landlordField As MortgageSourcingDataApplicantLandlord
    Private doctorField As MortgageSourcingDataApplicantDoctor

    ' Public xml interface
    Public Property CustomerReference() As String
        Get
            Return customerReferenceField
        End Get
        Set(ByVal Value As String)
            customerReferenceField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Client() As MortgageSourcingDataApplicantClient
        Get
            Return clientField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantClient)
            clientField = Value
        End Set
    End Property

    ' Public xml interface
    <XmlElement("Dependant")> _
    Public Property Dependant() As MortgageSourcingDataApplicantDependant()
        Get
            ' Returns the stored array itself. Arrays cannot grow in place, so adding a dependant
            ' means building a larger array and assigning it through the setter.
            Return dependantField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantDependant())
            dependantField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property PresentAddress() As MortgageSourcingDataApplicantPresentAddress
        Get
            Return presentAddressField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantPresentAddress)
            presentAddressField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property PreviousAddress() As MortgageSourcingDataApplicantPreviousAddress
        Get
            Return previousAddressField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantPreviousAddress)
            previousAddressField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Employment() As MortgageSourcingDataApplicantEmployment
        Get
            Return employmentField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantEmployment)
            employmentField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Underwriting() As MortgageSourcingDataApplicantUnderwriting
        Get
            Return underwritingField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantUnderwriting)
            underwritingField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Bank() As MortgageSourcingDataApplicantBank
        Get
            Return bankField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantBank)
            bankField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property ExistingMortgage() As MortgageSourcingDataApplicantExistingMortgage
        Get
            Return existingMortgageField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantExistingMortgage)
            existingMortgageField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Financial() As MortgageSourcingDataApplicantFinancial
        Get
            Return financialField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantFinancial)
            financialField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Landlord() As MortgageSourcingDataApplicantLandlord
        Get
            Return landlordField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantLandlord)
            landlordField = Value
        End Set
    End Property

    ' Public xml interface
    Public Property Doctor() As MortgageSourcingDataApplicantDoctor
        Get
            Return doctorField
        End Get
        Set(ByVal Value As MortgageSourcingDataApplicantDoctor)
            doctorField = Value
        End Set
    End Property
End Class
