' Defines serializable data classes for mortgage sourcing: a postal address, and groups for the
' solicitor, the selling agent, the remortgage and the occupants of the property. Each property is
' a simple get/set pair over a private field, with no checks. The solicitor and selling agent
' classes each hold an Address object. Each optional value-type member has a matching Specified
' flag that is hidden from the XML. The flag tells XmlSerializer whether to write the member and
' is set when the member is read back, so a caller must set it True for the value to appear.
Imports System.Xml.Serialization

''' <summary>
''' Can be serialized as a root element with no namespace; IsNullable False means a null instance is
''' not written as an xsi:nil element.
''' </summary>
<Serializable(), XmlRoot(Namespace:="", IsNullable:=False)> Public Class Address
    Public Property Line1() As String
        Get
            Return Me.line1Field
        End Get
        Set(ByVal value As String)
            Me.line1Field = value
        End Set
    End Property

    Public Property Line2() As String
        Get
            Return Me.line2Field
        End Get
        Set(ByVal value As String)
            Me.line2Field = value
        End Set
    End Property

    Public Property Town() As String
        Get
            Return Me.townField
        End Get
        Set(ByVal value As String)
            Me.townField = value
        End Set
    End Property

    Public Property County() As String
        Get
            Return Me.countyField
        End Get
        Set(ByVal value As String)
            Me.countyField = value
        End Set
    End Property

    Public Property Postcode() As String
        Get
            Return Me.postcodeField
        End Get
        Set(ByVal value As String)
            Me.postcodeField = value
        End Set
    End Property

    Private line1Field As String

    Private line2Field As String

    Private townField As String

    Private countyField As String

    Private postcodeField As String
End Class


''' <summary>
''' Contact details for a solicitor firm. The address is a separate Address object and stays Nothing
''' until one is assigned.
''' </summary>
<Serializable()> Public Class MortgageSourcingDataSolicitor
    Public Property FirmName() As String
        Get
            Return Me.firmNameField
        End Get
        Set(ByVal value As String)
            Me.firmNameField = Value
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return Me.contactNameField
        End Get
        Set(ByVal value As String)
            Me.contactNameField = Value
        End Set
    End Property

    Public Property Address() As Address
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As Address)
            Me.addressField = Value
        End Set
    End Property

    Public Property TelephoneNo() As String
        Get
            Return Me.telephoneNoField
        End Get
        Set(ByVal value As String)
            Me.telephoneNoField = Value
        End Set
    End Property

    Public Property FaxNo() As String
        Get
            Return Me.faxNoField
        End Get
        Set(ByVal value As String)
            Me.faxNoField = Value
        End Set
    End Property

    Public Property DXNo() As String
        Get
            Return Me.dXNoField
        End Get
        Set(ByVal value As String)
            Me.dXNoField = Value
        End Set
    End Property

    Private firmNameField As String

    Private contactNameField As String

    Private addressField As Address

    Private telephoneNoField As String

    Private faxNoField As String

    Private dXNoField As String
End Class


''' <summary>
''' Same shape as the solicitor class but without the DX number.
''' </summary>
<Serializable()> Public Class MortgageSourcingDataSellingAgent
    Public Property FirmName() As String
        Get
            Return Me.firmNameField
        End Get
        Set(ByVal value As String)
            Me.firmNameField = Value
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return Me.contactNameField
        End Get
        Set(ByVal value As String)
            Me.contactNameField = Value
        End Set
    End Property

    Public Property Address() As Address
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As Address)
            Me.addressField = Value
        End Set
    End Property

    Public Property TelephoneNo() As String
        Get
            Return Me.telephoneNoField
        End Get
        Set(ByVal value As String)
            Me.telephoneNoField = Value
        End Set
    End Property

    Public Property FaxNo() As String
        Get
            Return Me.faxNoField
        End Get
        Set(ByVal value As String)
            Me.faxNoField = Value
        End Set
    End Property

    Private firmNameField As String

    Private contactNameField As String

    Private addressField As Address

    Private telephoneNoField As String

    Private faxNoField As String
End Class


''' <summary>
''' Details of the mortgage being replaced. StartDate and both amounts are value types, so each
''' needs its Specified flag set to appear in the XML.
''' </summary>
<Serializable()> Public Class MortgageSourcingDataRemortgage
    ''' <summary>
    ''' DataType "date" writes only the date part as an xs:date value and drops any time of day.
    ''' </summary>
    <XmlElement(DataType:="date")> Public Property StartDate() As Date
        Get
            Return Me.startDateField
        End Get
        Set(ByVal value As Date)
            Me.startDateField = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False, so StartDate is left out of the XML until this is set True; on reading,
    ''' it becomes True when the element is present.
    ''' </summary>
    <XmlIgnore()> Public Property StartDateSpecified() As Boolean
        Get
            Return Me.startDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.startDateFieldSpecified = Value
        End Set
    End Property

    Public Property Lender() As String
        Get
            Return Me.lenderField
        End Get
        Set(ByVal value As String)
            Me.lenderField = Value
        End Set
    End Property

    ''' <summary>
    ''' Decimal keeps money amounts exact. The value is not written unless
    ''' OriginalMortgageAmountSpecified is set True.
    ''' </summary>
    Public Property OriginalMortgageAmount() As Decimal
        Get
            Return Me.originalMortgageAmountField
        End Get
        Set(ByVal value As Decimal)
            Me.originalMortgageAmountField = Value
        End Set
    End Property

    <XmlIgnore()> Public Property OriginalMortgageAmountSpecified() As Boolean
        Get
            Return Me.originalMortgageAmountFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.originalMortgageAmountFieldSpecified = Value
        End Set
    End Property

    Public Property BalanceOutstanding() As Decimal
        Get
            Return Me.balanceOutstandingField
        End Get
        Set(ByVal value As Decimal)
            Me.balanceOutstandingField = Value
        End Set
    End Property

    <XmlIgnore()> Public Property BalanceOutstandingSpecified() As Boolean
        Get
            Return Me.balanceOutstandingFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.balanceOutstandingFieldSpecified = Value
        End Set
    End Property

    Public Property Purpose() As String
        Get
            Return Me.purposeField
        End Get
        Set(ByVal value As String)
            Me.purposeField = Value
        End Set
    End Property

    Private startDateField As Date

    Private startDateFieldSpecified As Boolean

    Private lenderField As String

    Private originalMortgageAmountField As Decimal

    Private originalMortgageAmountFieldSpecified As Boolean

    Private balanceOutstandingField As Decimal

    Private balanceOutstandingFieldSpecified As Boolean

    Private purposeField As String
End Class


''' <summary>
''' One occupant over 17 of the property being mortgaged.
''' </summary>
<Serializable()> Public Class MortgageSourcingDataPropertyToBeMortgagedOccupants
    Public Property Over17Name() As String
        Get
            Return Me.over17NameField
        End Get
        Set(ByVal value As String)
            Me.over17NameField = Value
        End Set
    End Property

    ''' <summary>
    ''' SByte holds -128 to 127, so an age above 127 cannot be stored. CLSCompliant(False) is needed
    ''' because SByte is not a CLS type.
    ''' </summary>
    <CLSCompliant(False)> Public Property Over17Age() As SByte
        Get
            Return Me.over17AgeField
        End Get
        Set(ByVal value As SByte)
            Me.over17AgeField = Value
        End Set
    End Property

    ''' <summary>
    ''' The age is written only when this flag is True.
    ''' </summary>
    <XmlIgnore()> Public Property Over17AgeSpecified() As Boolean
        Get
            Return Me.over17AgeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.over17AgeFieldSpecified = Value
        End Set
    End Property

    Public Property Over17Relationship() As String
        Get
            Return Me.over17RelationshipField
        End Get
        Set(ByVal value As String)
            Me.over17RelationshipField = Value
        End Set
    End Property

    Private over17NameField As String

    Private over17AgeField As SByte

    Private over17AgeFieldSpecified As Boolean

    Private over17RelationshipField As String
End Class
