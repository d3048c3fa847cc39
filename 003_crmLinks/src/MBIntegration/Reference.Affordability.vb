' Holds the data classes for an affordability record and for an accountant record, laid out for
' XmlSerializer within one XML namespace. mbAffordability is the root: it references an
' mbExpenditure and an mbIncome, and mbExpenditure in turn references mbCreditCards,
' mbHPLoanAndRentalAgreements and mbMonthlyExpenditure. Each reference has a nullable Id stored
' beside it. Every value-typed property has a companion Specified flag, which XmlSerializer reads
' on write to decide whether the element appears and sets on read when the element was present. No
' accessor computes, validates or links anything, so totals, Ids and nested objects hold only what
' a caller or the incoming XML puts there. mbAccountant adds nothing to its base class, which
' carries a name, an address and a contact.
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
    ''' Monthly outgoings as one Integer per category, with three subtotals and a grand total, each
    ''' paired with a Specified flag. DebuggerStepThrough makes the debugger step over these
    ''' accessors. DesignerCategory("code") stops Visual Studio from opening the class in a
    ''' designer. Serializable also allows binary serialization, which copies the private fields,
    ''' Specified flags included.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbMonthlyExpenditure
        Inherits mbDataEntity
        
        ''' <summary>
        ''' Backing store for Car. As an Integer it starts at 0 and holds whole units only. A
        ''' fractional value such as 12.50 in the incoming XML cannot be parsed into it, so
        ''' deserialization throws instead of rounding.
        ''' </summary>
        Private carField As Integer
        
        ''' <summary>
        ''' Starts False. A new instance therefore writes no Car element even though Car reads 0,
        ''' and assigning Car does not change this flag.
        ''' </summary>
        Private carFieldSpecified As Boolean
        
        Private carInsuranceField As Integer
        
        Private carInsuranceFieldSpecified As Boolean
        
        Private carParkingField As Integer
        
        Private carParkingFieldSpecified As Boolean
        
        Private carRoadTaxField As Integer
        
        Private carRoadTaxFieldSpecified As Boolean
        
        Private carServicingField As Integer
        
        Private carServicingFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like every amount in this class, Clothing has no range check. A negative value is stored
        ''' and sent unchanged.
        ''' </summary>
        Private clothingField As Integer
        
        Private clothingFieldSpecified As Boolean
        
        Private councilTaxField As Integer
        
        Private councilTaxFieldSpecified As Boolean
        
        Private digitalCableTVField As Integer
        
        Private digitalCableTVFieldSpecified As Boolean
        
        Private electricityField As Integer
        
        Private electricityFieldSpecified As Boolean
        
        Private entertainmentField As Integer
        
        Private entertainmentFieldSpecified As Boolean
        
        Private foodField As Integer
        
        Private foodFieldSpecified As Boolean
        
        Private gasField As Integer
        
        Private gasFieldSpecified As Boolean
        
        Private generalLivingCostsField As Integer
        
        Private generalLivingCostsFieldSpecified As Boolean
        
        Private holidaysField As Integer
        
        Private holidaysFieldSpecified As Boolean
        
        Private insuranceField As Integer
        
        Private insuranceFieldSpecified As Boolean
        
        Private maintenanceCSAPaymentsField As Integer
        
        Private maintenanceCSAPaymentsFieldSpecified As Boolean
        
        Private mobilePhoneField As Integer
        
        Private mobilePhoneFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the grand total exactly as supplied. No member here adds up the category fields,
        ''' so after Food changes from 300 to 350 this total still reads its old value until it is
        ''' set as well. The Int32 limit caps it at 2,147,483,647.
        ''' </summary>
        Private monthlyExpenditureTotalField As Integer
        
        Private monthlyExpenditureTotalFieldSpecified As Boolean
        
        Private otherLivingField As Integer
        
        Private otherLivingFieldSpecified As Boolean
        
        Private otherMonthlyOutgoingsField As Integer
        
        Private otherMonthlyOutgoingsFieldSpecified As Boolean
        
        Private otherTransportField As Integer
        
        Private otherTransportFieldSpecified As Boolean
        
        Private otherUtilityField As Integer
        
        Private otherUtilityFieldSpecified As Boolean
        
        Private savingsInvestmentsPensionsField As Integer
        
        Private savingsInvestmentsPensionsFieldSpecified As Boolean
        
        Private schoolsChildMindingFeesField As Integer
        
        Private schoolsChildMindingFeesFieldSpecified As Boolean
        
        Private tVLicenceField As Integer
        
        Private tVLicenceFieldSpecified As Boolean
        
        Private telephoneField As Integer
        
        Private telephoneFieldSpecified As Boolean
        
        ''' <summary>
        ''' A subtotal that is stored independently of Car, CarInsurance, CarParking, CarRoadTax,
        ''' CarServicing, TravelCard and OtherTransport. For example, setting Car to 150 and
        ''' TravelCard to 60 leaves this at 0 until it is assigned.
        ''' </summary>
        Private transportTotalField As Integer
        
        Private transportTotalFieldSpecified As Boolean
        
        Private travelCardField As Integer
        
        Private travelCardFieldSpecified As Boolean
        
        ''' <summary>
        ''' Another stored subtotal. It is not derived from CouncilTax, Electricity, Gas, Water or
        ''' the other bill fields, and it is serialized only when its own Specified flag is True.
        ''' </summary>
        Private utilityCouncilTaxBillsTotalField As Integer
        
        Private utilityCouncilTaxBillsTotalFieldSpecified As Boolean
        
        Private waterField As Integer
        
        Private waterFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property Car() As Integer
            Get
                ' On write, XmlSerializer calls this getter only when CarSpecified is True. For
                ' example, Car = 250 with CarSpecified = False produces no Car element, so the
                ' receiver sees the value as absent rather than as 250.
                Return Me.carField
            End Get
            Set
                ' On read, XmlSerializer assigns this from the Car element and also sets
                ' CarSpecified to True. When the element is missing, Car stays 0 and CarSpecified
                ' stays False, and that flag is the only way to tell a missing value from an
                ' explicit 0.
                Me.carField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CarSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag itself out of the XML. XmlSerializer pairs it with Car
                ' only through the naming pattern of property name plus Specified. If either
                ' property is renamed alone, the pairing breaks and Car is then always written.
                Return Me.carFieldSpecified
            End Get
            Set
                ' A caller must set this to True as well as assigning Car for the value to be
                ' sent. Setting it back to False suppresses the element but leaves Car's stored
                ' value untouched.
                Me.carFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CarInsurance() As Integer
            Get
                Return Me.carInsuranceField
            End Get
            Set
                Me.carInsuranceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CarInsuranceSpecified() As Boolean
            Get
                Return Me.carInsuranceFieldSpecified
            End Get
            Set
                Me.carInsuranceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CarParking() As Integer
            Get
                Return Me.carParkingField
            End Get
            Set
                Me.carParkingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CarParkingSpecified() As Boolean
            Get
                Return Me.carParkingFieldSpecified
            End Get
            Set
                Me.carParkingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CarRoadTax() As Integer
            Get
                Return Me.carRoadTaxField
            End Get
            Set
                Me.carRoadTaxField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CarRoadTaxSpecified() As Boolean
            Get
                Return Me.carRoadTaxFieldSpecified
            End Get
            Set
                Me.carRoadTaxFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CarServicing() As Integer
            Get
                Return Me.carServicingField
            End Get
            Set
                Me.carServicingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CarServicingSpecified() As Boolean
            Get
                Return Me.carServicingFieldSpecified
            End Get
            Set
                Me.carServicingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Clothing() As Integer
            Get
                Return Me.clothingField
            End Get
            Set
                Me.clothingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClothingSpecified() As Boolean
            Get
                Return Me.clothingFieldSpecified
            End Get
            Set
                Me.clothingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CouncilTax() As Integer
            Get
                Return Me.councilTaxField
            End Get
            Set
                Me.councilTaxField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CouncilTaxSpecified() As Boolean
            Get
                Return Me.councilTaxFieldSpecified
            End Get
            Set
                Me.councilTaxFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DigitalCableTV() As Integer
            Get
                Return Me.digitalCableTVField
            End Get
            Set
                Me.digitalCableTVField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DigitalCableTVSpecified() As Boolean
            Get
                Return Me.digitalCableTVFieldSpecified
            End Get
            Set
                Me.digitalCableTVFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Electricity() As Integer
            Get
                Return Me.electricityField
            End Get
            Set
                Me.electricityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ElectricitySpecified() As Boolean
            Get
                Return Me.electricityFieldSpecified
            End Get
            Set
                Me.electricityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Entertainment() As Integer
            Get
                Return Me.entertainmentField
            End Get
            Set
                Me.entertainmentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EntertainmentSpecified() As Boolean
            Get
                Return Me.entertainmentFieldSpecified
            End Get
            Set
                Me.entertainmentFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Food() As Integer
            Get
                ' Same pattern as the other categories: Food is written only while FoodSpecified
                ' is True, and reading XML that lacks a Food element leaves this at 0.
                Return Me.foodField
            End Get
            Set
                Me.foodField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FoodSpecified() As Boolean
            Get
                Return Me.foodFieldSpecified
            End Get
            Set
                Me.foodFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Gas() As Integer
            Get
                Return Me.gasField
            End Get
            Set
                Me.gasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GasSpecified() As Boolean
            Get
                Return Me.gasFieldSpecified
            End Get
            Set
                Me.gasFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GeneralLivingCosts() As Integer
            Get
                Return Me.generalLivingCostsField
            End Get
            Set
                Me.generalLivingCostsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GeneralLivingCostsSpecified() As Boolean
            Get
                Return Me.generalLivingCostsFieldSpecified
            End Get
            Set
                Me.generalLivingCostsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Holidays() As Integer
            Get
                Return Me.holidaysField
            End Get
            Set
                Me.holidaysField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HolidaysSpecified() As Boolean
            Get
                Return Me.holidaysFieldSpecified
            End Get
            Set
                Me.holidaysFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Insurance() As Integer
            Get
                Return Me.insuranceField
            End Get
            Set
                Me.insuranceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property InsuranceSpecified() As Boolean
            Get
                Return Me.insuranceFieldSpecified
            End Get
            Set
                Me.insuranceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MaintenanceCSAPayments() As Integer
            Get
                Return Me.maintenanceCSAPaymentsField
            End Get
            Set
                Me.maintenanceCSAPaymentsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MaintenanceCSAPaymentsSpecified() As Boolean
            Get
                Return Me.maintenanceCSAPaymentsFieldSpecified
            End Get
            Set
                Me.maintenanceCSAPaymentsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MobilePhone() As Integer
            Get
                Return Me.mobilePhoneField
            End Get
            Set
                Me.mobilePhoneField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MobilePhoneSpecified() As Boolean
            Get
                Return Me.mobilePhoneFieldSpecified
            End Get
            Set
                Me.mobilePhoneFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MonthlyExpenditureTotal() As Integer
            Get
                ' Returns the stored grand total as is. Reading it says nothing about whether it
                ' matches the categories unless the caller has kept them in step.
                Return Me.monthlyExpenditureTotalField
            End Get
            Set
                Me.monthlyExpenditureTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MonthlyExpenditureTotalSpecified() As Boolean
            Get
                Return Me.monthlyExpenditureTotalFieldSpecified
            End Get
            Set
                ' Must be True for the grand total to reach the XML. A caller that fills in every
                ' category but not this flag sends the items without a total.
                Me.monthlyExpenditureTotalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OtherLiving() As Integer
            Get
                Return Me.otherLivingField
            End Get
            Set
                Me.otherLivingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OtherLivingSpecified() As Boolean
            Get
                Return Me.otherLivingFieldSpecified
            End Get
            Set
                Me.otherLivingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OtherMonthlyOutgoings() As Integer
            Get
                Return Me.otherMonthlyOutgoingsField
            End Get
            Set
                Me.otherMonthlyOutgoingsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OtherMonthlyOutgoingsSpecified() As Boolean
            Get
                Return Me.otherMonthlyOutgoingsFieldSpecified
            End Get
            Set
                Me.otherMonthlyOutgoingsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OtherTransport() As Integer
            Get
                Return Me.otherTransportField
            End Get
            Set
                Me.otherTransportField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OtherTransportSpecified() As Boolean
            Get
                Return Me.otherTransportFieldSpecified
            End Get
            Set
                Me.otherTransportFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OtherUtility() As Integer
            Get
                Return Me.otherUtilityField
            End Get
            Set
                Me.otherUtilityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OtherUtilitySpecified() As Boolean
            Get
                Return Me.otherUtilityFieldSpecified
            End Get
            Set
                Me.otherUtilityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SavingsInvestmentsPensions() As Integer
            Get
                Return Me.savingsInvestmentsPensionsField
            End Get
            Set
                Me.savingsInvestmentsPensionsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SavingsInvestmentsPensionsSpecified() As Boolean
            Get
                Return Me.savingsInvestmentsPensionsFieldSpecified
            End Get
            Set
                Me.savingsInvestmentsPensionsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SchoolsChildMindingFees() As Integer
            Get
                Return Me.schoolsChildMindingFeesField
            End Get
            Set
                Me.schoolsChildMindingFeesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SchoolsChildMindingFeesSpecified() As Boolean
            Get
                Return Me.schoolsChildMindingFeesFieldSpecified
            End Get
            Set
                Me.schoolsChildMindingFeesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TVLicence() As Integer
            Get
                Return Me.tVLicenceField
            End Get
            Set
                Me.tVLicenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TVLicenceSpecified() As Boolean
            Get
                Return Me.tVLicenceFieldSpecified
            End Get
            Set
                Me.tVLicenceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Telephone() As Integer
            Get
                Return Me.telephoneField
            End Get
            Set
                Me.telephoneField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TelephoneSpecified() As Boolean
            Get
                Return Me.telephoneFieldSpecified
            End Get
            Set
                Me.telephoneFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransportTotal() As Integer
            Get
                ' Returns the stored transport subtotal. Like the other totals it is sent only
                ' while TransportTotalSpecified is True.
                Return Me.transportTotalField
            End Get
            Set
                Me.transportTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TransportTotalSpecified() As Boolean
            Get
                Return Me.transportTotalFieldSpecified
            End Get
            Set
                Me.transportTotalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TravelCard() As Integer
            Get
                Return Me.travelCardField
            End Get
            Set
                Me.travelCardField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TravelCardSpecified() As Boolean
            Get
                Return Me.travelCardFieldSpecified
            End Get
            Set
                Me.travelCardFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UtilityCouncilTaxBillsTotal() As Integer
            Get
                ' Returns the stored bills subtotal without recomputing it from the individual
                ' utility fields.
                Return Me.utilityCouncilTaxBillsTotalField
            End Get
            Set
                Me.utilityCouncilTaxBillsTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UtilityCouncilTaxBillsTotalSpecified() As Boolean
            Get
                Return Me.utilityCouncilTaxBillsTotalFieldSpecified
            End Get
            Set
                Me.utilityCouncilTaxBillsTotalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Water() As Integer
            Get
                Return Me.waterField
            End Get
            Set
                Me.waterField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property WaterSpecified() As Boolean
            Get
                Return Me.waterFieldSpecified
            End Get
            Set
                Me.waterFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbHPLoanAndRentalAgreements
        Inherits mbDataEntity
        
        ''' <summary>
        ''' One record holds a single Number, AmountOutstanding and MonthlyRepayment rather than a
        ''' collection of agreements, so several agreements can only be represented by whatever
        ''' figures the caller puts in these fields.
        ''' </summary>
        Private amountOutstandingField As Integer
        
        Private amountOutstandingFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nullable, so it can hold no date at all. With its Specified flag and IsNullable it has
        ''' three XML states: flag False omits the element, flag True with Nothing writes an element
        ''' marked xsi:nil, and flag True with a date writes the value in xs:dateTime form.
        ''' </summary>
        Private dateOfFinalPaymentField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Governs DateOfFinalPayment even though the date is already Nullable. While this stays
        ''' False, a set date is not sent.
        ''' </summary>
        Private dateOfFinalPaymentFieldSpecified As Boolean
        
        Private monthlyRepaymentField As Integer
        
        Private monthlyRepaymentFieldSpecified As Boolean
        
        ''' <summary>
        ''' A plain Integer with no lower bound. A negative Number is stored and serialized as
        ''' given, and nothing ties it to AmountOutstanding or MonthlyRepayment.
        ''' </summary>
        Private numberField As Integer
        
        Private numberFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property AmountOutstanding() As Integer
            Get
                ' Returns the stored amount in whole units. It is written only when
                ' AmountOutstandingSpecified is True.
                Return Me.amountOutstandingField
            End Get
            Set
                Me.amountOutstandingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountOutstandingSpecified() As Boolean
            Get
                Return Me.amountOutstandingFieldSpecified
            End Get
            Set
                Me.amountOutstandingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateOfFinalPayment() As System.Nullable(Of Date)
            Get
                ' When DateOfFinalPaymentSpecified is True and this is Nothing, XmlSerializer
                ' writes an empty element carrying xsi:nil="true" rather than leaving it out.
                Return Me.dateOfFinalPaymentField
            End Get
            Set
                ' After reading XML with no DateOfFinalPayment element this stays Nothing, the
                ' same as after reading a nil element, so Nothing alone does not show which case
                ' occurred.
                Me.dateOfFinalPaymentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateOfFinalPaymentSpecified() As Boolean
            Get
                Return Me.dateOfFinalPaymentFieldSpecified
            End Get
            Set
                Me.dateOfFinalPaymentFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MonthlyRepayment() As Integer
            Get
                ' Returns the stored monthly figure. It is not derived from AmountOutstanding, so
                ' a repayment larger than the balance is kept as given.
                Return Me.monthlyRepaymentField
            End Get
            Set
                Me.monthlyRepaymentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MonthlyRepaymentSpecified() As Boolean
            Get
                Return Me.monthlyRepaymentFieldSpecified
            End Get
            Set
                Me.monthlyRepaymentFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Number() As Integer
            Get
                ' Returns the stored count and is serialized only under NumberSpecified.
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberSpecified() As Boolean
            Get
                Return Me.numberFieldSpecified
            End Get
            Set
                Me.numberFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbCreditCards
        Inherits mbDataEntity
        
        ''' <summary>
        ''' A card summary held as four scalar values, each with its own Specified flag, plus the
        ''' members inherited from mbDataEntity.
        ''' </summary>
        Private averageMonthlyPaymentField As Integer
        
        Private averageMonthlyPaymentFieldSpecified As Boolean
        
        Private numberField As Integer
        
        Private numberFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Boolean that defaults to False, so on its own a False value is ambiguous. For example,
        ''' incoming XML with no RepayInFullEachMonth element leaves this False with
        ''' RepayInFullEachMonthSpecified also False, while an explicit false element leaves it
        ''' False with the flag True.
        ''' </summary>
        Private repayInFullEachMonthField As Boolean
        
        Private repayInFullEachMonthFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored in whole units with no check against AverageMonthlyPayment or Number. Zero cards
        ''' with a non-zero balance is accepted.
        ''' </summary>
        Private totalAmountOutstandingField As Integer
        
        Private totalAmountOutstandingFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property AverageMonthlyPayment() As Integer
            Get
                Return Me.averageMonthlyPaymentField
            End Get
            Set
                Me.averageMonthlyPaymentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AverageMonthlyPaymentSpecified() As Boolean
            Get
                Return Me.averageMonthlyPaymentFieldSpecified
            End Get
            Set
                Me.averageMonthlyPaymentFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Number() As Integer
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberSpecified() As Boolean
            Get
                Return Me.numberFieldSpecified
            End Get
            Set
                Me.numberFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RepayInFullEachMonth() As Boolean
            Get
                ' When RepayInFullEachMonthSpecified is True, this is written as the XML literal
                ' true or false. Setting only the flag, without assigning the field, sends an
                ' explicit false.
                Return Me.repayInFullEachMonthField
            End Get
            Set
                Me.repayInFullEachMonthField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RepayInFullEachMonthSpecified() As Boolean
            Get
                Return Me.repayInFullEachMonthFieldSpecified
            End Get
            Set
                Me.repayInFullEachMonthFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalAmountOutstanding() As Integer
            Get
                ' Returns the stored balance. It is written only while
                ' TotalAmountOutstandingSpecified is True.
                Return Me.totalAmountOutstandingField
            End Get
            Set
                Me.totalAmountOutstandingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalAmountOutstandingSpecified() As Boolean
            Get
                Return Me.totalAmountOutstandingFieldSpecified
            End Get
            Set
                Me.totalAmountOutstandingFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbExpenditure
        Inherits mbDataEntity
        
        ''' <summary>
        ''' Holds the card summary by reference. It has no Specified flag, so with IsNullable the
        ''' element is always written: as xsi:nil when this is Nothing, otherwise as a nested
        ''' mbCreditCards element.
        ''' </summary>
        Private creditCardsField As mbCreditCards
        
        ''' <summary>
        ''' A separate nullable Id beside CreditCards. Nothing here keeps the two consistent, so an
        ''' Id with no object, or an object with no Id, is sent exactly as set.
        ''' </summary>
        Private creditCardsId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private creditCardsId_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Whole-unit mortgage figure, kept apart from MonthlyExpenditure's totals. Changing it
        ''' does not alter any total in mbMonthlyExpenditure.
        ''' </summary>
        Private existingMonthlyMortgagePaymentsField As Integer
        
        Private existingMonthlyMortgagePaymentsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Whole-unit rent figure with its own Specified flag. Like the mortgage field, no other
        ''' member reads it.
        ''' </summary>
        Private existingMonthlyRentField As Integer
        
        Private existingMonthlyRentFieldSpecified As Boolean
        
        ''' <summary>
        ''' Referenced object that is always serialized, as xsi:nil when Nothing, because no
        ''' Specified flag exists for it.
        ''' </summary>
        Private hPLoanAndRentalAgreementsField As mbHPLoanAndRentalAgreements
        
        Private hPLoanAndRentalAgreementsId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private hPLoanAndRentalAgreementsId_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Starts as Nothing on a new mbExpenditure. A caller must assign an mbMonthlyExpenditure
        ''' before setting any category such as Food through this property, or it gets a null
        ''' reference.
        ''' </summary>
        Private monthlyExpenditureField As mbMonthlyExpenditure
        
        Private monthlyExpenditureId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private monthlyExpenditureId_ReadOnlyFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CreditCards() As mbCreditCards
            Get
                ' Returns the stored instance itself. Changes made through the returned object
                ' therefore show up in this expenditure and in any other object holding the same
                ' instance.
                Return Me.creditCardsField
            End Get
            Set
                Me.creditCardsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CreditCardsId_ReadOnly() As System.Nullable(Of Integer)
            Get
                ' The _ReadOnly suffix restricts nothing: the property has a public setter, and
                ' XmlSerializer both writes and reads it like any other member.
                Return Me.creditCardsId_ReadOnlyField
            End Get
            Set
                Me.creditCardsId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreditCardsId_ReadOnlySpecified() As Boolean
            Get
                ' Must be True for the Id element to appear at all. With this True and the Id
                ' Nothing, the element is written as xsi:nil.
                Return Me.creditCardsId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.creditCardsId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ExistingMonthlyMortgagePayments() As Integer
            Get
                Return Me.existingMonthlyMortgagePaymentsField
            End Get
            Set
                Me.existingMonthlyMortgagePaymentsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExistingMonthlyMortgagePaymentsSpecified() As Boolean
            Get
                Return Me.existingMonthlyMortgagePaymentsFieldSpecified
            End Get
            Set
                Me.existingMonthlyMortgagePaymentsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ExistingMonthlyRent() As Integer
            Get
                Return Me.existingMonthlyRentField
            End Get
            Set
                Me.existingMonthlyRentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExistingMonthlyRentSpecified() As Boolean
            Get
                Return Me.existingMonthlyRentFieldSpecified
            End Get
            Set
                Me.existingMonthlyRentFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property HPLoanAndRentalAgreements() As mbHPLoanAndRentalAgreements
            Get
                ' Returns the stored reference, which is Nothing on a new instance, so callers
                ' must check it before reading AmountOutstanding or the other members.
                Return Me.hPLoanAndRentalAgreementsField
            End Get
            Set
                Me.hPLoanAndRentalAgreementsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property HPLoanAndRentalAgreementsId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.hPLoanAndRentalAgreementsId_ReadOnlyField
            End Get
            Set
                Me.hPLoanAndRentalAgreementsId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HPLoanAndRentalAgreementsId_ReadOnlySpecified() As Boolean
            Get
                Return Me.hPLoanAndRentalAgreementsId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.hPLoanAndRentalAgreementsId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MonthlyExpenditure() As mbMonthlyExpenditure
            Get
                ' A new mbExpenditure returns Nothing here. Code that reads
                ' MonthlyExpenditure.MonthlyExpenditureTotal must handle that case.
                Return Me.monthlyExpenditureField
            End Get
            Set
                Me.monthlyExpenditureField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MonthlyExpenditureId_ReadOnly() As System.Nullable(Of Integer)
            Get
                ' Independent of MonthlyExpenditure. Replacing the object does not update this Id,
                ' and clearing the Id does not remove the object.
                Return Me.monthlyExpenditureId_ReadOnlyField
            End Get
            Set
                Me.monthlyExpenditureId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MonthlyExpenditureId_ReadOnlySpecified() As Boolean
            Get
                Return Me.monthlyExpenditureId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.monthlyExpenditureId_ReadOnlyFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbAffordability
        Inherits mbDataEntity
        
        ''' <summary>
        ''' The root of the affordability tree. It is stored, not computed: nothing here derives it
        ''' from Income or Expenditure, so it can differ from any figure worked out from them.
        ''' </summary>
        Private availableNetMontlyIncomeField As Integer
        
        Private availableNetMontlyIncomeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the expenditure subtree by reference. It is written as a nested element, or as
        ''' xsi:nil when Nothing.
        ''' </summary>
        Private expenditureField As mbExpenditure
        
        Private expenditureId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private expenditureId_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Typed as mbIncome and handled like Expenditure: it is always written, and it is nil when
        ''' Nothing since it has no Specified flag.
        ''' </summary>
        Private incomeField As mbIncome
        
        Private incomeId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private incomeId_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Whole-unit balance with no sign check. It is sent only when
        ''' ReadilyAccessibleSavingsBalanceSpecified is True.
        ''' </summary>
        Private readilyAccessibleSavingsBalanceField As Integer
        
        Private readilyAccessibleSavingsBalanceFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property AvailableNetMontlyIncome() As Integer
            Get
                ' Returns the stored figure unchanged. Reading it after editing the expenditure
                ' items still gives the value last assigned here.
                Return Me.availableNetMontlyIncomeField
            End Get
            Set
                Me.availableNetMontlyIncomeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AvailableNetMontlyIncomeSpecified() As Boolean
            Get
                Return Me.availableNetMontlyIncomeFieldSpecified
            End Get
            Set
                Me.availableNetMontlyIncomeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Expenditure() As mbExpenditure
            Get
                ' Returns the shared subtree instance. Edits made through it change what this
                ' mbAffordability serializes.
                Return Me.expenditureField
            End Get
            Set
                Me.expenditureField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExpenditureId_ReadOnly() As System.Nullable(Of Integer)
            Get
                ' Has three XML states driven by ExpenditureId_ReadOnlySpecified and by whether
                ' the value is Nothing: omitted, nil, or a number.
                Return Me.expenditureId_ReadOnlyField
            End Get
            Set
                Me.expenditureId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpenditureId_ReadOnlySpecified() As Boolean
            Get
                Return Me.expenditureId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.expenditureId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Income() As mbIncome
            Get
                ' Returns Nothing on a new instance until an mbIncome is assigned.
                Return Me.incomeField
            End Get
            Set
                Me.incomeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IncomeId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.incomeId_ReadOnlyField
            End Get
            Set
                Me.incomeId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IncomeId_ReadOnlySpecified() As Boolean
            Get
                Return Me.incomeId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.incomeId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReadilyAccessibleSavingsBalance() As Integer
            Get
                Return Me.readilyAccessibleSavingsBalanceField
            End Get
            Set
                Me.readilyAccessibleSavingsBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ReadilyAccessibleSavingsBalanceSpecified() As Boolean
            Get
                Return Me.readilyAccessibleSavingsBalanceFieldSpecified
            End Get
            Set
                Me.readilyAccessibleSavingsBalanceFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbAccountant))>  _
    Public Class mbThirdPartyOfmbAccountantAddressmbAccountantContactKdkCzYvq
        Inherits mbDataEntity
        
        ''' <summary>
        ''' Base for the accountant record: a Name plus a referenced address and contact, each with
        ''' a nullable Id. XmlInclude registers mbAccountant with XmlSerializer, so a property typed
        ''' as this base can hold an mbAccountant and write it with an xsi:type attribute. Without
        ''' that registration, serializing such an instance throws.
        ''' </summary>
        Private addressField As mbAccountantAddress
        
        ''' <summary>
        ''' Stored independently of Address. No code here copies an Id out of the address object or
        ''' checks that the two agree.
        ''' </summary>
        Private addressId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private addressId_ReadOnlyFieldSpecified As Boolean
        
        Private contactField As mbAccountantContact
        
        Private contactId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private contactId_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' The only String member and the only scalar without a Specified flag. With IsNullable,
        ''' Nothing is written as an xsi:nil element rather than being omitted.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address() As mbAccountantAddress
            Get
                ' Returns Nothing until an mbAccountantAddress is assigned, and that Nothing is
                ' serialized as a nil Address element.
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AddressId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.addressId_ReadOnlyField
            End Get
            Set
                Me.addressId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AddressId_ReadOnlySpecified() As Boolean
            Get
                Return Me.addressId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.addressId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Contact() As mbAccountantContact
            Get
                ' Works like Address: the stored reference is returned as is and is always
                ' emitted, nil when unset.
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ContactId_ReadOnly() As System.Nullable(Of Integer)
            Get
                ' Sent only when ContactId_ReadOnlySpecified is True. That flag starts False, so a
                ' freshly built record omits this element.
                Return Me.contactId_ReadOnlyField
            End Get
            Set
                Me.contactId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ContactId_ReadOnlySpecified() As Boolean
            Get
                Return Me.contactId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.contactId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                ' Returns whatever was assigned, including Nothing, with no trimming or length
                ' check.
                Return Me.nameField
            End Get
            Set
                ' mbAccountant, declared next, adds no members and inherits all of these accessors
                ' unchanged. Its XML therefore carries exactly the Address, Contact, Name and Id
                ' elements defined here.
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbAccountant
        Inherits mbThirdPartyOfmbAccountantAddressmbAccountantContactKdkCzYvq
        
    End Class
    
End Namespace
