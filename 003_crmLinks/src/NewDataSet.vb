' Defines the document root: a NewDataSet element in no namespace holding repeated MORTGAGE
' elements, each made of loan, applicant, property and adverse credit parts plus two reference
' attributes.
Imports System.Xml.Serialization

<XmlRoot("NewDataSet", Namespace:="", IsNullable:=False)> _
Public Class NewDataSet
    <XmlElement("MORTGAGE")> _
    Public Items() As MORTGAGE
End Class

<XmlRoot(Namespace:="", IsNullable:=False)> _
Public Class MORTGAGE
    <XmlElement("LOANDETAIL")> _
    Public LOANDETAIL() As MORTGAGELOANDETAIL

    <XmlElement("APPLICANTS")> _
    Public APPLICANTS() As MORTGAGEAPPLICANTS

    <XmlElement("PROPERTY")> _
    Public [PROPERTY]() As MORTGAGEPROPERTY

    <XmlElement("ADVERSECREDIT")> _
    Public ADVERSECREDIT() As MORTGAGEADVERSECREDIT

    ''' <summary>
    ''' Taken as CRMReF exactly, so an XML attribute spelled CRMREF would leave it Nothing.
    ''' </summary>
    <XmlAttribute()> _
    Public CRMReF As String

    <XmlAttribute()> _
    Public USERREF As String
End Class
