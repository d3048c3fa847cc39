Option Strict Off
Option Explicit On

Namespace MBIntegration
''' <summary>
''' Flat-specific filters. Construction and Floor each hold one choice as an mbDynamicFilter, and
''' MiscFilters holds a list. Any member left Nothing is still sent as a nil element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
Public Class mbFilterFlats
    
    ''' <summary>
    ''' Backing field for Construction. The serializer reads and writes the public property, not
    ''' this private field, so the element name comes from the property.
    ''' </summary>
    Private constructionField As mbDynamicFilter
    
    Private floorField As mbDynamicFilter
    
    Private miscFiltersField As mbDynamicFilters
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Construction() As mbDynamicFilter
        Get
            Return Me.constructionField
        End Get
        Set(ByVal value As mbDynamicFilter)
            Me.constructionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Floor has no Specified companion, so this element cannot be left out of the output. Compare
    ''' the flagged members of mbFilterProductAttributes.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Floor() As mbDynamicFilter
        Get
            Return Me.floorField
        End Get
        Set(ByVal value As mbDynamicFilter)
            Me.floorField = value
        End Set
    End Property
    
    ''' <summary>
    ''' On deserialization, an absent MiscFilters element and a nil one both leave this property
    ''' Nothing, so a read-back object cannot tell the two apart.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property MiscFilters() As mbDynamicFilters
        Get
            Return Me.miscFiltersField
        End Get
        Set(ByVal value As mbDynamicFilters)
            Me.miscFiltersField = value
        End Set
    End Property
End Class
End Namespace
