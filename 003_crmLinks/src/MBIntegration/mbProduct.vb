' Describes a product with a code, name, description, provider and modified date, on top of what
' it inherits from mbDataEntity. The XmlInclude on the class lets XmlSerializer accept an
' mbMortgageProduct wherever an mbProduct is declared, marking it with an xsi:type attribute.
' String members are written as nil elements when Nothing. DateModified is written only when
' DateModifiedSpecified is True.
Option Strict Off
Option Explicit On

Namespace MBIntegration
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mbMortgageProduct))>  _
Public Class mbProduct
    Inherits mbDataEntity
    
    Private codeField As String
    
    ''' <summary>
    ''' A Date field starts at Date.MinValue, which is a valid-looking timestamp. The Specified flag
    ''' keeps that default from being sent as if it were a real modification time.
    ''' </summary>
    Private dateModifiedField As Date

    Private dateModifiedFieldSpecified As Boolean

    Private descriptionField As String

    Private nameField As String

    Private providerField As String
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Code() As String
        Get
            Return Me.codeField
        End Get
        Set(ByVal value As String)
            Me.codeField = value
        End Set
    End Property
    
    Public Property DateModified() As Date
        Get
            Return Me.dateModifiedField
        End Get
        Set(ByVal value As Date)
            Me.dateModifiedField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is set True by XmlSerializer when the input holds DateModified. Callers setting
    ''' DateModified for output must raise it themselves.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DateModifiedSpecified() As Boolean
        Get
            Return Me.dateModifiedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.dateModifiedFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Description() As String
        Get
            Return Me.descriptionField
        End Get
        Set(ByVal value As String)
            Me.descriptionField = value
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
    
    ''' <summary>
    ''' Provider is held as free text. No lookup or validation happens here, so any string or
    ''' Nothing is passed through unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Provider() As String
        Get
            Return Me.providerField
        End Get
        Set(ByVal value As String)
            Me.providerField = value
        End Set
    End Property
End Class
End Namespace
