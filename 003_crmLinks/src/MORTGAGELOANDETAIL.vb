' Maps the LOANDETAIL element of a mortgage record, each field bound to an attribute of the same
' name. PRICE, DEPOSIT, LOAN and LTV stay strings, so no arithmetic or range check ties them
' together here.
Option Explicit On 

Imports System
Imports System.Xml.Serialization

Public Class MORTGAGELOANDETAIL
    <XmlAttribute()> _
    Public REPAYMETHOD As String
    <XmlAttribute()> _
    Public SPLIT As String
    <XmlAttribute()> _
    Public SPLITPORTION As String
    <XmlAttribute()> _
    Public SPLITTERM As String
    <XmlAttribute()> _
    Public PRICE As String
    <XmlAttribute()> _
    Public DEPOSIT As String
    <XmlAttribute()> _
    Public LOAN As String
    ''' <summary>
    ''' Stored as given rather than derived from LOAN and PRICE, so changing one does not update the
    ''' other.
    ''' </summary>
    <XmlAttribute()> _
    Public LTV As String
    <XmlAttribute()> _
    Public TERM As String
    <XmlAttribute()> _
    Public PURPOSE As String
    <XmlAttribute()> _
    Public EXISTINGLENDER As String
    <XmlAttribute()> _
    Public EXISTINGLOAN As String
    <XmlAttribute()> _
    Public RECALLDATE As String
    <XmlAttribute()> _
    Public SELFCERT As String
    <XmlAttribute()> _
    Public EXPAT As String
    <XmlAttribute()> _
    Public FOREIGN As String
End Class
