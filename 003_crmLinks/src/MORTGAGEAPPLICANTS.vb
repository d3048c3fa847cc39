' Maps the APPLICANTS part of a mortgage XML record for XmlSerializer. MORTGAGEAPPLICANTS holds
' BUYERTYPE and JOINTAPP plus repeated APPLICANT1 and APPLICANT2 elements. Each applicant holds
' personal and employment attributes plus repeated CONTACT elements. All values are strings, so
' dates, incomes and counts pass through as text, unchecked. The classes hold no logic and are
' filled or written as public fields.
Option Explicit On 

Imports System
Imports System.Xml.Serialization

''' <summary>
''' Same attributes as MORTGAGEAPPLICANTSAPPLICANT1CONTACT but a separate type, so any change to
''' contact attributes must be made in both to keep the applicants' CONTACT elements alike.
''' </summary>
Public Class MORTGAGEAPPLICANTSAPPLICANT2CONTACT2
    <XmlAttribute()> _
    Public POSTCODE As String
    <XmlAttribute()> _
    Public TELEPHONE As String
    <XmlAttribute()> _
    Public EMAIL As String
    <XmlAttribute()> _
    Public HOMEPHONE As String
    <XmlAttribute()> _
    Public MOBILEPHONE As String
    <XmlAttribute()> _
    Public BESTMODEOFCONTACT As String
    <XmlAttribute()> _
    Public BESTTIMETOCONTACT As String
    <XmlAttribute()> _
    Public ADDRESS As String
End Class

Public Class MORTGAGEAPPLICANTSAPPLICANT2
    ''' <summary>
    ''' The name is given explicitly because the field is CONTACT2; without it the serializer would
    ''' look for CONTACT2 elements and skip the second applicant's CONTACT children.
    ''' </summary>
    <XmlElement("CONTACT")> _
    Public CONTACT2() As MORTGAGEAPPLICANTSAPPLICANT2CONTACT2
    <XmlAttribute()> _
    Public TITLE As String
    <XmlAttribute()> _
    Public FORENAME As String
    <XmlAttribute()> _
    Public SURNAME As String
    <XmlAttribute()> _
    Public DOB As String
    <XmlAttribute()> _
    Public AGENEXTBIRTHDAY As String
    <XmlAttribute()> _
    Public GENDER As String
    <XmlAttribute()> _
    Public MARITALSTATUS As String
    <XmlAttribute()> _
    Public RELATIONSHIPTOOTHER As String
    <XmlAttribute()> _
    Public DEPENDANTS As String
    <XmlAttribute()> _
    Public EMPSTATUS As String
    ''' <summary>
    ''' Held as text, so a value like "25000.00" reaches callers unparsed and must be converted
    ''' before any arithmetic.
    ''' </summary>
    <XmlAttribute()> _
    Public BASICINCOME As String
    <XmlAttribute()> _
    Public MONTHSPOSITION As String
    <XmlAttribute()> _
    Public MONTHSEMPLOYMENT As String
End Class

Public Class MORTGAGEAPPLICANTSAPPLICANT1CONTACT
    <XmlAttribute()> _
    Public POSTCODE As String
    <XmlAttribute()> _
    Public TELEPHONE As String
    <XmlAttribute()> _
    Public EMAIL As String
    <XmlAttribute()> _
    Public HOMEPHONE As String
    <XmlAttribute()> _
    Public MOBILEPHONE As String
    <XmlAttribute()> _
    Public BESTMODEOFCONTACT As String
    <XmlAttribute()> _
    Public BESTTIMETOCONTACT As String
    <XmlAttribute()> _
    Public ADDRESS As String
End Class

Public Class MORTGAGEAPPLICANTSAPPLICANT1
    <XmlElement("CONTACT")> _
    Public CONTACT() As MORTGAGEAPPLICANTSAPPLICANT1CONTACT
    <XmlAttribute()> _
    Public TITLE As String
    <XmlAttribute()> _
    Public FORENAME As String
    <XmlAttribute()> _
    Public SURNAME As String
    <XmlAttribute()> _
    Public DOB As String
    <XmlAttribute()> _
    Public AGENEXTBIRTHDAY As String
    <XmlAttribute()> _
    Public GENDER As String
    <XmlAttribute()> _
    Public MARITALSTATUS As String
    <XmlAttribute()> _
    Public RELATIONSHIPTOOTHER As String
    <XmlAttribute()> _
    Public DEPENDANTS As String
    <XmlAttribute()> _
    Public EMPSTATUS As String
    <XmlAttribute()> _
    Public BASICINCOME As String
    <XmlAttribute()> _
    Public MONTHSPOSITION As String
    <XmlAttribute()> _
    Public MONTHSEMPLOYMENT As String
End Class

Public Class MORTGAGEAPPLICANTS
    ''' <summary>
    ''' Each APPLICANT1 child sits directly under APPLICANTS with no wrapper; with none present the
    ''' array stays Nothing, not empty.
    ''' </summary>
    <XmlElement("APPLICANT1")> _
    Public APPLICANT1() As MORTGAGEAPPLICANTSAPPLICANT1
    <XmlElement("APPLICANT2")> _
    Public APPLICANT2() As MORTGAGEAPPLICANTSAPPLICANT2
    <XmlAttribute()> _
    Public BUYERTYPE As String
    ''' <summary>
    ''' Attribute names come from field names and are case-sensitive; a missing attribute leaves the
    ''' field Nothing.
    ''' </summary>
    <XmlAttribute()> _
    Public JOINTAPP As String
End Class
