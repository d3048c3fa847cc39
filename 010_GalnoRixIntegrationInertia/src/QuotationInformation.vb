Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

'------------------------------------------------------------------------------
' The INERTIA interface file (i2.xml in, clientinfoout.xml out), read and written with
' XmlSerializer by Main: the classes the schema tool would generate, with the members Main uses.
' Every value is text in the file.
'------------------------------------------------------------------------------

<XmlRoot([Namespace]:="", IsNullable:=False)> _
Partial Public Class QuotationInformation
    ''' <summary>
    ''' No member carries an XML attribute, so each is read and written as a child element named
    ''' exactly as the property, case included. An element the file names differently is ignored on
    ''' reading, and the property stays Nothing.
    ''' </summary>
    Public Property ClientGUID As String
    Public Property KFIRef As String
    ''' <summary>
    ''' Client1 and Client2 are separate types whose members end in 1 and 2. The second client's
    ''' elements are therefore Title2, Surname2 and so on, not a repeat of Client1's names.
    ''' </summary>
    Public Property Client1 As QuotationInformationClient1
    Public Property Client2 As QuotationInformationClient2
    Public Property Address As QuotationInformationAddress
    Public Property Bank As QuotationInformationBank
    Public Property Solicitor As QuotationInformationSolicitor
    ''' <summary>
    ''' Bracketed because Property is a VB keyword; the element it maps to is still named Property.
    ''' </summary>
    Public Property [Property] As QuotationInformationProperty
    ''' <summary>
    ''' Quotes is written as a Quotes element holding one Quote element per array item. With
    ''' IsNullable False, a Nothing item is not written as an xsi:nil element.
    ''' </summary>
    <XmlArrayItem("Quote", IsNullable:=False)> _
    Public Property Quotes As QuotationInformationQuotesQuote()
End Class

<XmlType(AnonymousType:=True)> _
Partial Public Class QuotationInformationClient1
    Public Property Title1 As String
    Public Property Initials1 As String
    Public Property Surname1 As String
    Public Property Sex1 As String
    Public Property EmployerName1 As String
    Public Property LengthOfService1 As String
    ''' <summary>
    ''' The date of birth stays the text the file holds; any parsing into a date is left to the code
    ''' that reads it.
    ''' </summary>
    Public Property DOB1 As String
    Public Property Smoker1 As String
    Public Property EmploymentStatus1 As String
End Class

<XmlType(AnonymousType:=True)> _
Partial Public Class QuotationInformationClient2
    Public Property Title2 As String
    Public Property Initials2 As String
    Public Property Surname2 As String
    Public Property Sex2 As String
    Public Property EmployerName2 As String
    Public Property LengthOfService2 As String
    Public Property DOB2 As String
    Public Property Smoker2 As String
    Public Property EmploymentStatus2 As String
End Class

<XmlType(AnonymousType:=True)> _
Partial Public Class QuotationInformationAddress
    Public Property AddressStreet As String
    Public Property AddressDistrict As String
    Public Property AddressTown As String
    Public Property AddressCounty As String
    Public Property AddressPostcode As String
    ''' <summary>
    ''' The correspondence address repeats the five parts of the home address under names of its
    ''' own.
    ''' </summary>
    Public Property CorrespondenceStreet As String
    Public Property CorrespondenceDistrict As String
    Public Property CorrespondenceTown As String
    Public Property CorrespondenceCounty As String
    Public Property CorrespondencePostcode As String
End Class

<XmlType(AnonymousType:=True)> _
Partial Public Class QuotationInformationBank
    ''' <summary>
    ''' Only the account name of the bank is mapped.
    ''' </summary>
    Public Property BankAccountName As String
End Class

<XmlType(AnonymousType:=True)> _
Partial Public Class QuotationInformationSolicitor
    Public Property SolicitorName As String
    Public Property SolicitorStreet As String
    Public Property SolicitorDistrict As String
    Public Property SolicitorTown As String
    Public Property SolicitorCounty As String
    Public Property SolicitorPostcode As String
    Public Property SolicitorTelephoneNo As String
    Public Property SolicitorFaxNo As String
    Public Property SolicitorEmail As String
End Class

<XmlType(AnonymousType:=True)> _
Partial Public Class QuotationInformationProperty
    Public Property MortgageLender As String
    Public Property MortgageRepayment As String
    Public Property NumberOfBedrooms As String
    Public Property PostCode As String
    Public Property YearHouseBuilt As String
    ''' <summary>
    ''' This Type and the Type in Quote are separate elements in separate classes and do not share a
    ''' value.
    ''' </summary>
    Public Property Type As String
End Class

<XmlType(AnonymousType:=True)> _
Partial Public Class QuotationInformationQuotesQuote
    Public Property Type As String
    Public Property Insurer As String
    Public Property InsurerCode As String
    Public Property Product As String
    ''' <summary>
    ''' The amounts are text too, so a value that is not a number is read without error.
    ''' </summary>
    Public Property TotalCost As String
    Public Property TotalPremium As String
    Public Property TotalPremiumLessIPT As String
    Public Property PremiumFrequency As String
    Public Property BuildingsExcess As String
    Public Property ContentsExcess As String
    Public Property LevelOfCover As String
    Public Property InitialPeriodType As String
    Public Property InitialPeriod As String
    Public Property InitialPeriodUnits As String
    Public Property BenefitDuration As String
    Public Property BenefitDurationUnits As String
End Class
