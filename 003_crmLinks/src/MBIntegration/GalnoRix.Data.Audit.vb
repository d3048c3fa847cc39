' Holds one audit entry as XML in the WCF data-contract schema namespace, with XmlSerializer
' writing each public property as an element of the same name. Dates and integers each carry a
' Boolean ...Specified flag. The serializer checks that flag before writing the value and sets it
' when it reads the element. String and array members show absence through Nothing and are written
' as nil elements. Properties run in ordinal alphabetical order, the order a data-contract reader
' expects by default, so any new member belongs in that sequence.
Namespace MBIntegration

''' <summary>
''' The XmlType namespace places the type in the schema namespace the other side expects, so it has
''' to stay as it is. DebuggerStepThrough makes the debugger step over these accessors instead of
''' into them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Audit")>  _
Public Class mbAuditItem
    Inherits Object

    ''' <summary>
    ''' Written as xs:dateTime, where the Kind of the Date sets the suffix. A Utc value goes out
    ''' with Z, a Local value with its offset, and an Unspecified value with neither.
    ''' </summary>
    Private auditDateTimeField As Date

    ''' <summary>
    ''' Starts False, so setting AuditDateTime alone sends nothing. On reading, the serializer sets
    ''' this True only when the element was present.
    ''' </summary>
    Private auditDateTimeFieldSpecified As Boolean

    ''' <summary>
    ''' With AuditIDSpecified left False, AuditID = 42 is not written at all. After reading a
    ''' message that lacks the element, AuditID is 0 and only the flag tells a missing ID from a
    ''' real 0.
    ''' </summary>
    Private auditIDField As Integer

    Private auditIDFieldSpecified As Boolean

    Private auditTextField As String

    Private clientIDField As Integer

    Private clientIDFieldSpecified As Boolean

    Private clientNameField As String

    ''' <summary>
    ''' Each string goes out as an item element in the serialization Arrays namespace, the shape a
    ''' data-contract string list takes. Nothing is written as a nil element and an empty array as
    ''' an empty element, so a receiver can tell them apart.
    ''' </summary>
    Private documentReferencesField() As String

    Private eventCodeField As String

    Private eventCodeDescriptionField As String

    Private majorOriginatorField As String

    Private minorOriginatorField As String

    ''' <summary>
    ''' Stored apart from DocumentReferences, and nothing here keeps it equal to that array's
    ''' length. Three references sent with NumberOfDocuments left at 0 go out as 3 and 0.
    ''' </summary>
    Private numberOfDocumentsField As Integer

    Private numberOfDocumentsFieldSpecified As Boolean

    Private sessionIDField As String

    Private siteRefField As String

    Private userField As Integer

    Private userFieldSpecified As Boolean

    Public Property AuditDateTime() As Date
        Get
            Return Me.auditDateTimeField
        End Get
        Set(ByVal value As Date)
            Me.auditDateTimeField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself from becoming an element. The serializer pairs it with
    ''' AuditDateTime only through the Specified suffix, so renaming either property breaks the
    ''' pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AuditDateTimeSpecified() As Boolean
        Get
            Return Me.auditDateTimeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.auditDateTimeFieldSpecified = value
        End Set
    End Property

    Public Property AuditID() As Integer
        Get
            Return Me.auditIDField
        End Get
        Set(ByVal value As Integer)
            Me.auditIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AuditIDSpecified() As Boolean
        Get
            Return Me.auditIDFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.auditIDFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' IsNullable makes a Nothing string go out as an element marked xsi:nil="true" instead of
    ''' being left out. An empty string is written as an empty element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property AuditText() As String
        Get
            Return Me.auditTextField
        End Get
        Set(ByVal value As String)
            Me.auditTextField = value
        End Set
    End Property

    Public Property ClientID() As Integer
        Get
            Return Me.clientIDField
        End Get
        Set(ByVal value As Integer)
            Me.clientIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClientIDSpecified() As Boolean
        Get
            Return Me.clientIDFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.clientIDFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property ClientName() As String
        Get
            Return Me.clientNameField
        End Get
        Set(ByVal value As String)
            Me.clientNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays"),  _
     System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
    Public Property DocumentReferences() As String()
        Get
            Return Me.documentReferencesField
        End Get
        Set(ByVal value As String())
            Me.documentReferencesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property EventCode() As String
        Get
            Return Me.eventCodeField
        End Get
        Set(ByVal value As String)
            Me.eventCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property EventCodeDescription() As String
        Get
            Return Me.eventCodeDescriptionField
        End Get
        Set(ByVal value As String)
            Me.eventCodeDescriptionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property MajorOriginator() As String
        Get
            Return Me.majorOriginatorField
        End Get
        Set(ByVal value As String)
            Me.majorOriginatorField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property MinorOriginator() As String
        Get
            Return Me.minorOriginatorField
        End Get
        Set(ByVal value As String)
            Me.minorOriginatorField = value
        End Set
    End Property

    Public Property NumberOfDocuments() As Integer
        Get
            Return Me.numberOfDocumentsField
        End Get
        Set(ByVal value As Integer)
            Me.numberOfDocumentsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property NumberOfDocumentsSpecified() As Boolean
        Get
            Return Me.numberOfDocumentsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.numberOfDocumentsFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property SessionID() As String
        Get
            Return Me.sessionIDField
        End Get
        Set(ByVal value As String)
            Me.sessionIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property SiteRef() As String
        Get
            Return Me.siteRefField
        End Get
        Set(ByVal value As String)
            Me.siteRefField = value
        End Set
    End Property

    Public Property User() As Integer
        Get
            Return Me.userField
        End Get
        Set(ByVal value As Integer)
            Me.userField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property UserSpecified() As Boolean
        Get
            Return Me.userFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.userFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
