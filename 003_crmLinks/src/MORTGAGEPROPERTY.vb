' Maps the PROPERTY element of a mortgage record, each string field bound to an attribute of the
' same name.
Option Explicit On 

Imports System
Imports System.Xml.Serialization

Public Class MORTGAGEPROPERTY
    ''' <summary>
    ''' The brackets only escape the VB keyword; the attribute is still named TYPE in the XML, as
    ''' [SHARED] maps to SHARED.
    ''' </summary>
    <XmlAttribute()> _
    Public [TYPE] As String
    <XmlAttribute()> _
    Public TENURE As String
    <XmlAttribute()> _
    Public STATUS As String
    <XmlAttribute()> _
    Public [SHARED] As String
    <XmlAttribute()> _
    Public CONSTRUCTION As String
    <XmlAttribute()> _
    Public DISCOUNTPRICE As String
    <XmlAttribute()> _
    Public ADDRESS As String
    <XmlAttribute()> _
    Public POSTCODE As String
    <XmlAttribute()> _
    Public SELFBUILD As String
    <XmlAttribute()> _
    Public AGRICULTURALTIE As String
    <XmlAttribute()> _
    Public LEASE As String
End Class
