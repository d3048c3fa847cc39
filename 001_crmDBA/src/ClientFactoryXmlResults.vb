Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' Each result class is a plain data holder, and the XmlType attribute places it in the given XML
''' namespace when it is serialized. Success is common to all four, and every type except SaveResult
''' also carries the filled ClientDataSet.
''' </summary>
<System.Xml.Serialization.XmlType(Namespace:="http://tempuri.org/")> Public Class FillResult
    Public Success As Boolean
    Public DS As ClientDataSet
End Class

<System.Xml.Serialization.XmlType(Namespace:="http://tempuri.org/")> Public Class FillResult2
    Public Success As Boolean
    Public UserError As String
    Public SystemError As String
    Public DS As ClientDataSet
End Class

''' <summary>
''' This adds the ClientIsReadOnly flag to the fields of FillResult2.
''' </summary>
<System.Xml.Serialization.XmlType(Namespace:="http://tempuri.org/")> Public Class FillResult3
    Public Success As Boolean
    Public UserError As String
    Public SystemError As String
    Public ClientIsReadOnly As Boolean
    Public DS As ClientDataSet
End Class

<System.Xml.Serialization.XmlType(Namespace:="http://tempuri.org/")> Public Class SaveResult
    Public Success As Boolean
    Public LastError As String
End Class
