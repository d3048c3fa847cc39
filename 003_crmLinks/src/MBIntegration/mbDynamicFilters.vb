' Holds a filter name with lists of description strings and integer ids, in the same namespace as
' the single-value filter. Neither array has a Specified flag, so presence depends only on
' Nothing. A Nothing array is written as a nil wrapper element, while an empty array gives an
' empty wrapper.
Option Strict Off
Option Explicit On

Namespace MBIntegration
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
Public Class mbDynamicFilters
    
    Private descriptionsField() As String
    
    Private idsField() As Integer
    
    Private nameField As String
    
    ''' <summary>
    ''' Each string is written as its own item element in the serialization-arrays namespace. For
    ''' example, two descriptions give two child items under one Descriptions element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
     System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
    Public Property Descriptions() As String()
        Get
            Return Me.descriptionsField
        End Get
        Set(ByVal value As String())
            Me.descriptionsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The items are Integer values and can never be Nothing, so item nullability is off. The
    ''' wrapper itself may still be nil.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
     System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)>  _
    Public Property Ids() As Integer()
        Get
            Return Me.idsField
        End Get
        Set(ByVal value As Integer())
            Me.idsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property
End Class
End Namespace
