' Maps the ADVERSECREDIT element of a mortgage record. MORTGAGEADVERSECREDIT holds one array per
' kind of adverse history, each item bound to a repeated child element. Each item class keeps a
' PRESENT flag and detail attributes as strings. CCJS, DEFAULTS and ARREARS share the same four
' attributes yet stay distinct types, so edits to one are not shared.
Option Explicit On 

Imports System
Imports System.Xml.Serialization

''' <summary>
''' Nothing links MONTHSAGOSETTLED to PRESENT; a record may carry both, either or neither.
''' </summary>
Public Class MORTGAGEADVERSECREDITREPOSSESSIONS
    <XmlAttribute()> _
    Public PRESENT As String
    <XmlAttribute()> _
    Public MONTHSAGOSETTLED As String
End Class

Public Class MORTGAGEADVERSECREDITCURRENTIVA
    <XmlAttribute()> _
    Public PRESENT As String
    <XmlAttribute()> _
    Public PAYMENTSBEINGMET As String
End Class

Public Class MORTGAGEADVERSECREDITBANKRUPTCIES
    <XmlAttribute()> _
    Public PRESENT As String
    <XmlAttribute()> _
    Public MONTHSAGODISCHARGED As String
End Class

Public Class MORTGAGEADVERSECREDITARREARS
    <XmlAttribute()> _
    Public PRESENT As String
    <XmlAttribute()> _
    Public NUMBER As String
    <XmlAttribute()> _
    Public VALUE As String
    <XmlAttribute()> _
    Public SATISFIED As String
End Class

Public Class MORTGAGEADVERSECREDITDEFAULTS
    <XmlAttribute()> _
    Public PRESENT As String
    <XmlAttribute()> _
    Public NUMBER As String
    <XmlAttribute()> _
    Public VALUE As String
    <XmlAttribute()> _
    Public SATISFIED As String
End Class

Public Class MORTGAGEADVERSECREDITCCJS
    <XmlAttribute()> _
    Public PRESENT As String
    <XmlAttribute()> _
    Public NUMBER As String
    <XmlAttribute()> _
    Public VALUE As String
    <XmlAttribute()> _
    Public SATISFIED As String
End Class

Public Class MORTGAGEADVERSECREDIT
    ''' <summary>
    ''' Each CCJS child of ADVERSECREDIT becomes one array item; with no such children the array is
    ''' Nothing.
    ''' </summary>
    <XmlElement("CCJS")> _
    Public CCJS() As MORTGAGEADVERSECREDITCCJS
    <XmlElement("DEFAULTS")> _
    Public DEFAULTS() As MORTGAGEADVERSECREDITDEFAULTS
    <XmlElement("ARREARS")> _
    Public ARREARS() As MORTGAGEADVERSECREDITARREARS
    <XmlElement("BANKRUPTCIES")> _
    Public BANKRUPTCIES() As MORTGAGEADVERSECREDITBANKRUPTCIES
    <XmlElement("CURRENTIVA")> _
    Public CURRENTIVA() As MORTGAGEADVERSECREDITCURRENTIVA
    <XmlElement("REPOSSESSIONS")> _
    Public REPOSSESSIONS() As MORTGAGEADVERSECREDITREPOSSESSIONS
End Class
