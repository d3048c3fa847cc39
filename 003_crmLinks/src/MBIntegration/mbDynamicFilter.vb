' Holds one filter choice made of a name, a description string and a single integer id, shaped for
' XmlSerializer in the data-contract namespace given on the class. Ids is written only when
' IdsSpecified is True, so a caller must set both. Descriptions and Name are written as nil
' elements when they are Nothing, rather than being left out.
Option Strict Off
Option Explicit On

Namespace MBIntegration
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
Public Class mbDynamicFilter
    
    Private descriptionsField As String
    
    Private idsField As Integer
    
    ''' <summary>
    ''' Lets an id of 0 be told apart from no id at all, because a bare Integer is 0 either way.
    ''' </summary>
    Private idsFieldSpecified As Boolean
    
    Private nameField As String
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Descriptions() As String
        Get
            Return Me.descriptionsField
        End Get
        Set(ByVal value As String)
            Me.descriptionsField = value
        End Set
    End Property
    
    Public Property Ids() As Integer
        Get
            Return Me.idsField
        End Get
        Set(ByVal value As Integer)
            Me.idsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML. XmlSerializer reads it to decide whether to emit
    ''' Ids, and sets it True when Ids appears on input.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property IdsSpecified() As Boolean
        Get
            Return Me.idsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.idsFieldSpecified = value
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
