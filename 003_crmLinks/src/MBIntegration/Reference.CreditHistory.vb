' Holds plain data classes that carry a credit and income record as XML. The record is made of an
' mbCreditHistory holding mbArrears, mbBankruptcy, mbCCJ and mbIVA children, plus bank, doctor and
' income records. Each class is a set of private fields behind get/set properties that have no
' logic, so whatever a caller assigns is exactly what XmlSerializer writes out. Value-type and
' nullable members are paired with an XmlIgnore'd ...Specified flag that the serializer reads on
' output and sets on input, which is how an absent element is told apart from a zero, False or nil
' one. mbDoctor and mbBank inherit a shared shape (name, address, contact and their ids), and
' XmlInclude on each base lets the serializer write and recognise the derived type. Callers must
' set a value and its flag together, because nothing here links the two or keeps child objects and
' their id properties in step.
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
    ''' Shared shape behind mbDoctor: a name, an address object and a contact object, each object
    ''' with its own nullable integer id. XmlInclude(GetType(mbDoctor)) registers the subclass.
    ''' Without it, XmlSerializer would raise an error on meeting an mbDoctor where this base type
    ''' is declared; with it, the serializer writes an xsi:type marker and rebuilds an mbDoctor on
    ''' read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbDoctor)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbThirdPartyOfmbDoctorAddressmbDoctorContactKdkCzYvq
        Inherits mbDataEntity
        
        ''' <summary>
        ''' No Specified flag pairs with this field. A Nothing value is still written, as an element
        ''' marked xsi:nil, because the property carries IsNullable true.
        ''' </summary>
        Private addressField As mbDoctorAddress
        
        ''' <summary>
        ''' Together with the flag below, this id has three states. With the flag False the element
        ''' is left out. With the flag True and the value Nothing, a nil element is written. With
        ''' the flag True and a value such as 42, an element containing 42 is written.
        ''' </summary>
        Private addressId_ReadOnlyField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' On read, the serializer sets this to True when the AddressId_ReadOnly element is
        ''' present, even a nil one. On write, it checks this flag to decide whether to emit the
        ''' element. Assigning the id from code never changes the flag.
        ''' </summary>
        Private addressId_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like the address field, this stands alone with no flag. Its id is kept in a separate
        ''' field below, and nothing here derives one from the other.
        ''' </summary>
        Private contactField As mbDoctorContact
        
        Private contactId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private contactId_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String can already hold Nothing, so it needs no Specified flag. With IsNullable true
        ''' on the property, Nothing goes out as a nil Name element instead of being dropped.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Returns and stores the assigned object with no checks. The element takes the property
        ''' name because the attribute gives no ElementName.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address() As mbDoctorAddress
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Despite its name, this property has a public setter, which XmlSerializer needs in order
        ''' to fill it on read. Code may assign it too, and the value is written back out whenever
        ''' the flag below is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AddressId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.addressId_ReadOnlyField
            End Get
            Set
                Me.addressId_ReadOnlyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML itself. The serializer pairs it with
        ''' AddressId_ReadOnly only through the name pattern &lt;Member&gt;Specified, so renaming
        ''' either side silently breaks the pairing, and the id element would then always be written
        ''' (as nil when Nothing).
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AddressId_ReadOnlySpecified() As Boolean
            Get
                Return Me.addressId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.addressId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stores the assigned contact as is. A Nothing contact is written as a nil element rather
        ''' than omitted, and it does not clear ContactId_ReadOnly.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Contact() As mbDoctorContact
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Works like AddressId_ReadOnly: a public setter, IsNullable true, and a paired flag that
        ''' governs whether the element appears at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ContactId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.contactId_ReadOnlyField
            End Get
            Set
                Me.contactId_ReadOnlyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for ContactId_ReadOnly to be written. Example: ContactId_ReadOnly = 7 with
        ''' this left False sends no contact id at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ContactId_ReadOnlySpecified() As Boolean
            Get
                Return Me.contactId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.contactId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Name is written whenever the object is serialized, as text or as a nil element. There is
        ''' no flag that can suppress it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Declares no members of its own; it gives the inherited third-party shape the concrete XML
    ''' type name used for doctors. The serializer writes base-class members before any derived
    ''' ones, so the element layout is exactly the base's layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbDoctor
        Inherits mbThirdPartyOfmbDoctorAddressmbDoctorContactKdkCzYvq
    End Class
    
    ''' <summary>
    ''' Carries three optional values: a month count, a year count and a state from mbEnum_IVAState.
    ''' The integers default to 0 and the state defaults to the enumeration's zero value, so only
    ''' the paired flags let a receiver tell a real zero from a value that was never supplied.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbIVA
        Inherits mbDataEntity
        
        ''' <summary>
        ''' No range check is made. Negative counts, or a month count above 11, are stored and sent
        ''' as given. Example: NumberOfYears = 1 and NumberOfMonths = 15 stay exactly so, and
        ''' nothing folds the 15 months into years.
        ''' </summary>
        Private numberOfMonthsField As Integer
        
        ''' <summary>
        ''' On read, this is True only if a NumberOfMonths element was present, so after reading XML
        ''' without it NumberOfMonths is 0 and this flag is False.
        ''' </summary>
        Private numberOfMonthsFieldSpecified As Boolean
        
        Private numberOfYearsField As Integer
        
        Private numberOfYearsFieldSpecified As Boolean
        
        Private stateField As mbEnum_IVAState
        
        Private stateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no XmlElement attribute, so the element takes the property name with default
        ''' settings. Integer cannot hold Nothing, so leaving the month count out depends only on
        ''' the flag below.
        ''' </summary>
        Public Property NumberOfMonths() As Integer
            Get
                Return Me.numberOfMonthsField
            End Get
            Set
                Me.numberOfMonthsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set to True alongside NumberOfMonths, or the serializer omits the element.
        ''' Assigning NumberOfMonths = 6 and forgetting this flag sends nothing for the month count.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfMonthsSpecified() As Boolean
            Get
                Return Me.numberOfMonthsFieldSpecified
            End Get
            Set
                Me.numberOfMonthsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of NumberOfMonths. Each count has its own flag, so one can be sent while the
        ''' other is left out.
        ''' </summary>
        Public Property NumberOfYears() As Integer
            Get
                Return Me.numberOfYearsField
            End Get
            Set
                Me.numberOfYearsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfYearsSpecified() As Boolean
            Get
                Return Me.numberOfYearsFieldSpecified
            End Get
            Set
                Me.numberOfYearsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer writes the enumeration member's name as the element text. On read, text
        ''' that matches no member of mbEnum_IVAState makes deserialization fail; it does not fall
        ''' back to a default.
        ''' </summary>
        Public Property State() As mbEnum_IVAState
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Without this flag set to True, the state is left out even if it was assigned, and after
        ''' a read its value is the enumeration's zero value whenever the element was absent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StateSpecified() As Boolean
            Get
                Return Me.stateFieldSpecified
            End Get
            Set
                Me.stateFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a count, the latest amount, date and settlement date, an all-settled answer and a
    ''' two-year total. Every value member has its own Specified flag, so any subset can be sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbCCJ
        Inherits mbDataEntity
        
        ''' <summary>
        ''' A Boolean defaults to False, which is also a meaningful answer. The flag beside it is
        ''' what separates "all settled: no" (value False, flag True) from "not reported" (flag
        ''' False).
        ''' </summary>
        Private allSettledField As Boolean
        
        Private allSettledFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer holds whole numbers only. With Option Strict Off, assigning a Double converts
        ''' implicitly, rounding to the nearest integer with ties to even (250.75 becomes 251, 250.5
        ''' becomes 250). A value beyond the Integer range throws OverflowException.
        ''' </summary>
        Private mostRecentAmountField As Integer
        
        Private mostRecentAmountFieldSpecified As Boolean
        
        ''' <summary>
        ''' The nullable date uses both IsNullable and a flag. Flag False omits the element, flag
        ''' True with Nothing writes nil, and flag True with a date writes it in XML dateTime form.
        ''' </summary>
        Private mostRecentDateField As System.Nullable(Of Date)
        
        Private mostRecentDateFieldSpecified As Boolean
        
        Private mostRecentSettlementDateField As System.Nullable(Of Date)
        
        Private mostRecentSettlementDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' A plain stored count. It is not incremented by setting a new MostRecentAmount or
        ''' MostRecentDate.
        ''' </summary>
        Private numberOfTimesField As Integer
        
        Private numberOfTimesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as supplied, not computed from the other fields. NumberOfTimes = 2 and
        ''' MostRecentAmount = 300 imply nothing here unless the caller also sets this total and its
        ''' flag.
        ''' </summary>
        Private totalValueLastTwoYearsField As Integer
        
        Private totalValueLastTwoYearsFieldSpecified As Boolean
        
        Public Property AllSettled() As Boolean
            Get
                Return Me.allSettledField
            End Get
            Set
                Me.allSettledField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Needed only when AllSettled should be sent. It is set to True on read whenever the
        ''' incoming XML carries an AllSettled element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AllSettledSpecified() As Boolean
            Get
                Return Me.allSettledFieldSpecified
            End Get
            Set
                Me.allSettledFieldSpecified = value
            End Set
        End Property
        
        Public Property MostRecentAmount() As Integer
            Get
                Return Me.mostRecentAmountField
            End Get
            Set
                Me.mostRecentAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MostRecentAmountSpecified() As Boolean
            Get
                Return Me.mostRecentAmountFieldSpecified
            End Get
            Set
                Me.mostRecentAmountFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' On read, an element marked nil gives Nothing here with the flag True, while a missing
        ''' element gives Nothing with the flag False, so the two cases stay distinguishable.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MostRecentDate() As System.Nullable(Of Date)
            Get
                Return Me.mostRecentDateField
            End Get
            Set
                Me.mostRecentDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MostRecentDateSpecified() As Boolean
            Get
                Return Me.mostRecentDateFieldSpecified
            End Get
            Set
                Me.mostRecentDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has no relation to MostRecentDate in code. A settlement date earlier than the judgment
        ''' date, or one set while AllSettled is False, is accepted and sent as given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MostRecentSettlementDate() As System.Nullable(Of Date)
            Get
                Return Me.mostRecentSettlementDateField
            End Get
            Set
                Me.mostRecentSettlementDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MostRecentSettlementDateSpecified() As Boolean
            Get
                Return Me.mostRecentSettlementDateFieldSpecified
            End Get
            Set
                Me.mostRecentSettlementDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Zero with its flag True is sent as an explicit 0 element, while zero with the flag False
        ''' sends nothing.
        ''' </summary>
        Public Property NumberOfTimes() As Integer
            Get
                Return Me.numberOfTimesField
            End Get
            Set
                Me.numberOfTimesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfTimesSpecified() As Boolean
            Get
                Return Me.numberOfTimesFieldSpecified
            End Get
            Set
                Me.numberOfTimesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property only stores what is assigned. Nothing limits the total to the last two
        ''' years or to the sum of past amounts.
        ''' </summary>
        Public Property TotalValueLastTwoYears() As Integer
            Get
                Return Me.totalValueLastTwoYearsField
            End Get
            Set
                Me.totalValueLastTwoYearsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalValueLastTwoYearsSpecified() As Boolean
            Get
                Return Me.totalValueLastTwoYearsFieldSpecified
            End Get
            Set
                Me.totalValueLastTwoYearsFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Follows the same flag pattern as mbCCJ. It adds an all-discharged answer, a latest discharge
    ''' date, a duration split into years and months, and a state from mbEnum_BankruptciesState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbBankruptcy
        Inherits mbDataEntity
        
        ''' <summary>
        ''' Has the same three outcomes as AllSettled in mbCCJ: True or False sent with the flag
        ''' True, or left out entirely with the flag False.
        ''' </summary>
        Private allDischargedField As Boolean
        
        Private allDischargedFieldSpecified As Boolean
        
        Private mostRecentAmountField As Integer
        
        Private mostRecentAmountFieldSpecified As Boolean
        
        Private mostRecentDateField As System.Nullable(Of Date)
        
        Private mostRecentDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept separately from MostRecentDate with its own flag. Either date can be sent, nil or
        ''' left out without affecting the other.
        ''' </summary>
        Private mostRecentDischargeDateField As System.Nullable(Of Date)
        
        Private mostRecentDischargeDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' The month count is stored apart from NumberOfYears. Values such as years 2 and months 14
        ''' are sent unchanged.
        ''' </summary>
        Private numberOfMonthsField As Integer
        
        Private numberOfMonthsFieldSpecified As Boolean
        
        Private numberOfTimesField As Integer
        
        Private numberOfTimesFieldSpecified As Boolean
        
        Private numberOfYearsField As Integer
        
        Private numberOfYearsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to the enumeration's zero value, so StateSpecified must be True for an assigned
        ''' state to reach the XML.
        ''' </summary>
        Private stateField As mbEnum_BankruptciesState
        
        Private stateFieldSpecified As Boolean
        
        Public Property AllDischarged() As Boolean
            Get
                Return Me.allDischargedField
            End Get
            Set
                Me.allDischargedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AllDischargedSpecified() As Boolean
            Get
                Return Me.allDischargedFieldSpecified
            End Get
            Set
                Me.allDischargedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same whole-number storage as the other amounts. Under Option Strict Off a fractional
        ''' assignment is rounded half to even, so 99.5 becomes 100 and 98.5 becomes 98.
        ''' </summary>
        Public Property MostRecentAmount() As Integer
            Get
                Return Me.mostRecentAmountField
            End Get
            Set
                Me.mostRecentAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MostRecentAmountSpecified() As Boolean
            Get
                Return Me.mostRecentAmountFieldSpecified
            End Get
            Set
                Me.mostRecentAmountFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MostRecentDate() As System.Nullable(Of Date)
            Get
                Return Me.mostRecentDateField
            End Get
            Set
                Me.mostRecentDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MostRecentDateSpecified() As Boolean
            Get
                Return Me.mostRecentDateFieldSpecified
            End Get
            Set
                Me.mostRecentDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null-aware like MostRecentDate. Clearing the date to Nothing while leaving the flag True
        ''' sends a nil element instead of removing it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MostRecentDischargeDate() As System.Nullable(Of Date)
            Get
                Return Me.mostRecentDischargeDateField
            End Get
            Set
                Me.mostRecentDischargeDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MostRecentDischargeDateSpecified() As Boolean
            Get
                Return Me.mostRecentDischargeDateFieldSpecified
            End Get
            Set
                Me.mostRecentDischargeDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer members have no IsNullable attribute. Whether they appear depends only on their
        ''' flag, never on the value.
        ''' </summary>
        Public Property NumberOfMonths() As Integer
            Get
                Return Me.numberOfMonthsField
            End Get
            Set
                Me.numberOfMonthsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfMonthsSpecified() As Boolean
            Get
                Return Me.numberOfMonthsFieldSpecified
            End Get
            Set
                Me.numberOfMonthsFieldSpecified = value
            End Set
        End Property
        
        Public Property NumberOfTimes() As Integer
            Get
                Return Me.numberOfTimesField
            End Get
            Set
                Me.numberOfTimesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfTimesSpecified() As Boolean
            Get
                Return Me.numberOfTimesFieldSpecified
            End Get
            Set
                Me.numberOfTimesFieldSpecified = value
            End Set
        End Property
        
        Public Property NumberOfYears() As Integer
            Get
                Return Me.numberOfYearsField
            End Get
            Set
                Me.numberOfYearsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfYearsSpecified() As Boolean
            Get
                Return Me.numberOfYearsFieldSpecified
            End Get
            Set
                Me.numberOfYearsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting State does not set StateSpecified; both assignments are needed before
        ''' serializing.
        ''' </summary>
        Public Property State() As mbEnum_BankruptciesState
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StateSpecified() As Boolean
            Get
                Return Me.stateFieldSpecified
            End Get
            Set
                Me.stateFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a count, the latest amount, date and settlement date, an all-settled answer, and two
    ''' running totals covering three and twelve months. The totals are independent stored values,
    ''' so a three-month total larger than the twelve-month one passes through unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbArrears
        Inherits mbDataEntity
        
        ''' <summary>
        ''' Same Boolean-plus-flag layout as in mbCCJ. The default False is only sent when the flag
        ''' is True.
        ''' </summary>
        Private allSettledField As Boolean
        
        Private allSettledFieldSpecified As Boolean
        
        Private mostRecentAmountField As Integer
        
        Private mostRecentAmountFieldSpecified As Boolean
        
        ''' <summary>
        ''' Three states through IsNullable and the flag below: omitted, nil, or a dateTime value.
        ''' </summary>
        Private mostRecentDateField As System.Nullable(Of Date)
        
        Private mostRecentDateFieldSpecified As Boolean
        
        Private mostRecentSettlementDateField As System.Nullable(Of Date)
        
        Private mostRecentSettlementDateFieldSpecified As Boolean
        
        Private numberOfTimesField As Integer
        
        Private numberOfTimesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds whatever is assigned. Example: TotalLastThreeMonths = 400 and
        ''' TotalLastTwelveMonths = 0 are both written as given once their flags are True.
        ''' </summary>
        Private totalLastThreeMonthsField As Integer
        
        Private totalLastThreeMonthsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Not recomputed from the three-month total or the latest amount.
        ''' </summary>
        Private totalLastTwelveMonthsField As Integer
        
        Private totalLastTwelveMonthsFieldSpecified As Boolean
        
        Public Property AllSettled() As Boolean
            Get
                Return Me.allSettledField
            End Get
            Set
                Me.allSettledField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AllSettledSpecified() As Boolean
            Get
                Return Me.allSettledFieldSpecified
            End Get
            Set
                Me.allSettledFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning an amount does not change NumberOfTimes or MostRecentDate; each member is kept
        ''' and flagged separately.
        ''' </summary>
        Public Property MostRecentAmount() As Integer
            Get
                Return Me.mostRecentAmountField
            End Get
            Set
                Me.mostRecentAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MostRecentAmountSpecified() As Boolean
            Get
                Return Me.mostRecentAmountFieldSpecified
            End Get
            Set
                Me.mostRecentAmountFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MostRecentDate() As System.Nullable(Of Date)
            Get
                Return Me.mostRecentDateField
            End Get
            Set
                Me.mostRecentDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MostRecentDateSpecified() As Boolean
            Get
                Return Me.mostRecentDateFieldSpecified
            End Get
            Set
                Me.mostRecentDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MostRecentSettlementDate() As System.Nullable(Of Date)
            Get
                Return Me.mostRecentSettlementDateField
            End Get
            Set
                Me.mostRecentSettlementDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MostRecentSettlementDateSpecified() As Boolean
            Get
                Return Me.mostRecentSettlementDateFieldSpecified
            End Get
            Set
                Me.mostRecentSettlementDateFieldSpecified = value
            End Set
        End Property
        
        Public Property NumberOfTimes() As Integer
            Get
                Return Me.numberOfTimesField
            End Get
            Set
                Me.numberOfTimesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfTimesSpecified() As Boolean
            Get
                Return Me.numberOfTimesFieldSpecified
            End Get
            Set
                Me.numberOfTimesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A zero total is only distinguishable from an unreported one through
        ''' TotalLastThreeMonthsSpecified.
        ''' </summary>
        Public Property TotalLastThreeMonths() As Integer
            Get
                Return Me.totalLastThreeMonthsField
            End Get
            Set
                Me.totalLastThreeMonthsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalLastThreeMonthsSpecified() As Boolean
            Get
                Return Me.totalLastThreeMonthsFieldSpecified
            End Get
            Set
                Me.totalLastThreeMonthsFieldSpecified = value
            End Set
        End Property
        
        Public Property TotalLastTwelveMonths() As Integer
            Get
                Return Me.totalLastTwelveMonthsField
            End Get
            Set
                Me.totalLastTwelveMonthsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalLastTwelveMonthsSpecified() As Boolean
            Get
                Return Me.totalLastTwelveMonthsFieldSpecified
            End Get
            Set
                Me.totalLastTwelveMonthsFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Collects the four record kinds. Each child object is exposed with IsNullable so that a
    ''' missing child is written as nil, and each child also has a separate nullable integer id with
    ''' its own Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbCreditHistory
        Inherits mbDataEntity
        
        ''' <summary>
        ''' Child objects carry no flags; a child that is Nothing still produces a nil element on
        ''' every write.
        ''' </summary>
        Private arrearsField As mbArrears
        
        Private bankruptcyField As mbBankruptcy
        
        Private cCJField As mbCCJ
        
        Private iVAField As mbIVA
        
        ''' <summary>
        ''' An independent value. Assigning a new mbArrears to Arrears leaves this id and its flag
        ''' as they were, so a caller who swaps the child must update or clear the id as well if the
        ''' two are expected to match.
        ''' </summary>
        Private _ArrearsIdField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Governs whether _ArrearsId is written at all, and it is set on read when that element
        ''' arrives.
        ''' </summary>
        Private _ArrearsIdFieldSpecified As Boolean
        
        Private _BankruptcyIdField As System.Nullable(Of Integer)
        
        Private _BankruptcyIdFieldSpecified As Boolean
        
        Private _CCJIdField As System.Nullable(Of Integer)
        
        Private _CCJIdFieldSpecified As Boolean
        
        Private _IVAIdField As System.Nullable(Of Integer)
        
        Private _IVAIdFieldSpecified As Boolean
        
        ''' <summary>
        ''' The getter returns the stored object. Any member flags inside the child decide which of
        ''' its own values are written beneath this element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Arrears() As mbArrears
            Get
                Return Me.arrearsField
            End Get
            Set
                Me.arrearsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bankruptcy() As mbBankruptcy
            Get
                Return Me.bankruptcyField
            End Get
            Set
                Me.bankruptcyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CCJ() As mbCCJ
            Get
                Return Me.cCJField
            End Get
            Set
                Me.cCJField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IVA() As mbIVA
            Get
                Return Me.iVAField
            End Get
            Set
                Me.iVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because the attribute names no ElementName, the leading underscore carries into the XML
        ''' element name, and renaming the property changes the element the serializer reads and
        ''' writes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property _ArrearsId() As System.Nullable(Of Integer)
            Get
                Return Me._ArrearsIdField
            End Get
            Set
                Me._ArrearsIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for _ArrearsId to appear. With it True and the id Nothing, a nil element is
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _ArrearsIdSpecified() As Boolean
            Get
                Return Me._ArrearsIdFieldSpecified
            End Get
            Set
                Me._ArrearsIdFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept in step with Bankruptcy only by the caller; the setter touches nothing else.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property _BankruptcyId() As System.Nullable(Of Integer)
            Get
                Return Me._BankruptcyIdField
            End Get
            Set
                Me._BankruptcyIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _BankruptcyIdSpecified() As Boolean
            Get
                Return Me._BankruptcyIdFieldSpecified
            End Get
            Set
                Me._BankruptcyIdFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same layout as _ArrearsId: nullable, nil-capable, and written only when its flag is
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property _CCJId() As System.Nullable(Of Integer)
            Get
                Return Me._CCJIdField
            End Get
            Set
                Me._CCJIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _CCJIdSpecified() As Boolean
            Get
                Return Me._CCJIdFieldSpecified
            End Get
            Set
                Me._CCJIdFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of IVA. Reading XML that has an IVA child but no _IVAId element leaves this
        ''' Nothing with its flag False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property _IVAId() As System.Nullable(Of Integer)
            Get
                Return Me._IVAIdField
            End Get
            Set
                Me._IVAIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _IVAIdSpecified() As Boolean
            Get
                Return Me._IVAIdFieldSpecified
            End Get
            Set
                Me._IVAIdFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape as the doctor base but is typed with mbBankAddress and mbBankContact.
    ''' XmlInclude(GetType(mbBank)) lets a property typed as this base carry an mbBank through
    ''' serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbBank)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbThirdPartyOfmbBankAddressmbBankContactKdkCzYvq
        Inherits mbDataEntity
        
        Private addressField As mbBankAddress
        
        ''' <summary>
        ''' Follows the same three-state rule as the doctor version: omitted, nil, or a number,
        ''' chosen by the flag and the value.
        ''' </summary>
        Private addressId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private addressId_ReadOnlyFieldSpecified As Boolean
        
        Private contactField As mbBankContact
        
        Private contactId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private contactId_ReadOnlyFieldSpecified As Boolean
        
        Private nameField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address() As mbBankAddress
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Writable despite its name. It is sent whenever AddressId_ReadOnlySpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AddressId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.addressId_ReadOnlyField
            End Get
            Set
                Me.addressId_ReadOnlyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AddressId_ReadOnlySpecified() As Boolean
            Get
                Return Me.addressId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.addressId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Contact() As mbBankContact
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ContactId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.contactId_ReadOnlyField
            End Get
            Set
                Me.contactId_ReadOnlyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ContactId_ReadOnlySpecified() As Boolean
            Get
                Return Me.contactId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.contactId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written, either as text or as a nil element, because strings here have no
        ''' Specified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds account details on top of the inherited name, address and contact. The serializer
    ''' writes the inherited elements first, then these.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbBank
        Inherits mbThirdPartyOfmbBankAddressmbBankContactKdkCzYvq
        
        ''' <summary>
        ''' Kept as text, so leading zeros in the given value survive a round trip. No length or
        ''' format check is made.
        ''' </summary>
        Private accountNumberField As String
        
        ''' <summary>
        ''' The only member in this class with a flag. DateOpened = Nothing with the flag True
        ''' writes nil, while the flag False drops the element.
        ''' </summary>
        Private dateOpenedField As System.Nullable(Of Date)
        
        Private dateOpenedFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each holder name is a free-standing string. Setting the second holder does not require
        ''' the first to be set.
        ''' </summary>
        Private firstAccountHolderField As String
        
        Private secondAccountHolderField As String
        
        ''' <summary>
        ''' Stored as text exactly as assigned, with no check of its layout.
        ''' </summary>
        Private sortCodeField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateOpened() As System.Nullable(Of Date)
            Get
                Return Me.dateOpenedField
            End Get
            Set
                Me.dateOpenedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateOpenedSpecified() As Boolean
            Get
                Return Me.dateOpenedFieldSpecified
            End Get
            Set
                Me.dateOpenedFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FirstAccountHolder() As String
            Get
                Return Me.firstAccountHolderField
            End Get
            Set
                Me.firstAccountHolderField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SecondAccountHolder() As String
            Get
                Return Me.secondAccountHolderField
            End Get
            Set
                Me.secondAccountHolderField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SortCode() As String
            Get
                Return Me.sortCodeField
            End Get
            Set
                Me.sortCodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds four income components and a total, all as whole-number Integers with paired flags.
    ''' The total is stored, not calculated.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbIncome
        Inherits mbDataEntity
        
        ''' <summary>
        ''' Whole numbers only. Under Option Strict Off, assigning 1234.5 rounds to 1234 (ties go to
        ''' the even neighbour), and values beyond the Integer range throw OverflowException.
        ''' </summary>
        Private netMonthlyEarnedIncomeIncOvertimeField As Integer
        
        Private netMonthlyEarnedIncomeIncOvertimeFieldSpecified As Boolean
        
        Private netMonthlyInvestmentField As Integer
        
        Private netMonthlyInvestmentFieldSpecified As Boolean
        
        Private netMonthlyOtherIncomeField As Integer
        
        Private netMonthlyOtherIncomeFieldSpecified As Boolean
        
        Private netMonthlyPensionField As Integer
        
        Private netMonthlyPensionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Not derived from the four components, and setting it does not split into them. Example:
        ''' earned income 1800 and pension 200 with the total never assigned still sends a total of
        ''' 0 if its flag is True, or no total at all if the flag is False.
        ''' </summary>
        Private totalNetMonthlyIncomeField As Integer
        
        Private totalNetMonthlyIncomeFieldSpecified As Boolean
        
        Public Property NetMonthlyEarnedIncomeIncOvertime() As Integer
            Get
                Return Me.netMonthlyEarnedIncomeIncOvertimeField
            End Get
            Set
                Me.netMonthlyEarnedIncomeIncOvertimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set True alongside NetMonthlyEarnedIncomeIncOvertime, or a real figure is
        ''' dropped from the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NetMonthlyEarnedIncomeIncOvertimeSpecified() As Boolean
            Get
                Return Me.netMonthlyEarnedIncomeIncOvertimeFieldSpecified
            End Get
            Set
                Me.netMonthlyEarnedIncomeIncOvertimeFieldSpecified = value
            End Set
        End Property
        
        Public Property NetMonthlyInvestment() As Integer
            Get
                Return Me.netMonthlyInvestmentField
            End Get
            Set
                Me.netMonthlyInvestmentField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NetMonthlyInvestmentSpecified() As Boolean
            Get
                Return Me.netMonthlyInvestmentFieldSpecified
            End Get
            Set
                Me.netMonthlyInvestmentFieldSpecified = value
            End Set
        End Property
        
        Public Property NetMonthlyOtherIncome() As Integer
            Get
                Return Me.netMonthlyOtherIncomeField
            End Get
            Set
                Me.netMonthlyOtherIncomeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NetMonthlyOtherIncomeSpecified() As Boolean
            Get
                Return Me.netMonthlyOtherIncomeFieldSpecified
            End Get
            Set
                Me.netMonthlyOtherIncomeFieldSpecified = value
            End Set
        End Property
        
        Public Property NetMonthlyPension() As Integer
            Get
                Return Me.netMonthlyPensionField
            End Get
            Set
                Me.netMonthlyPensionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NetMonthlyPensionSpecified() As Boolean
            Get
                Return Me.netMonthlyPensionFieldSpecified
            End Get
            Set
                Me.netMonthlyPensionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Checking that this equals the sum of the other four, if required, is up to the caller;
        ''' these accessors only store and return.
        ''' </summary>
        Public Property TotalNetMonthlyIncome() As Integer
            Get
                Return Me.totalNetMonthlyIncomeField
            End Get
            Set
                Me.totalNetMonthlyIncomeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set on read only when a TotalNetMonthlyIncome element is present, so a missing total
        ''' reads back as 0 with this False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalNetMonthlyIncomeSpecified() As Boolean
            Get
                Return Me.totalNetMonthlyIncomeFieldSpecified
            End Get
            Set
                Me.totalNetMonthlyIncomeFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
