' Defines the XML data shapes for the people and firms involved in a job: an assigning processor,
' a new owner or property record, the borrowers, the EA firm and its processor, and an access
' contact, plus simple lender, report-type and valuer records. The attributed classes each pair
' private backing fields with properties. XmlElementAttribute maps each property to a
' role-prefixed element name, so the shared Name, Contact and Address types can be reused under
' different tags. The last three classes are plain ID/Name holders with public fields and no XML
' attributes.
Imports System.Xml.Serialization
Imports System.ComponentModel
Namespace VEx

''' <summary>
''' AnonymousType:=true marks the class as an anonymous schema type, so the serializer takes the
''' element name from the property that holds it. DebuggerStepThrough makes the debugger skip over
''' these accessors when stepping.
''' </summary>
<SerializableAttribute(),  _
 XmlTypeAttribute(AnonymousType:=true),  _
 DebuggerStepThroughAttribute(),  _
 DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Public Class AssignProcessor
    
    Private assignProcessorIDField As String
    
    Private assignProcessorNameField As Name
    
    Private assignProcessorContactField As Contact
    
    ''' <summary>
    ''' The XML tag comes from the attribute string and not from the property name. Renaming ID
    ''' leaves the document format alone, but editing "AssignProcessorID" breaks existing XML.
    ''' </summary>
    <XmlElementAttribute("AssignProcessorID")>  _
    Public Property ID() As String
        Get
            Return Me.assignProcessorIDField
        End Get
        Set
            Me.assignProcessorIDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Reuses the shared Name type under an AssignProcessor-specific tag. The same type also
    ''' appears under NewName, Borrower1Name, Borrower2Name, EAProcessorName and AccessName.
    ''' </summary>
    <XmlElementAttribute("AssignProcessorName")>  _
    Public Property Name() As Name
        Get
            Return Me.assignProcessorNameField
        End Get
        Set
            Me.assignProcessorNameField = value
        End Set
    End Property
    
    <XmlElementAttribute("AssignProcessorContact")>  _
    Public Property Contact() As Contact
        Get
            Return Me.assignProcessorContactField
        End Get
        Set
            Me.assignProcessorContactField = value
        End Set
    End Property
End Class


''' <summary>
''' Carries replacement address, name and contact values. Each element is optional in practice,
''' because the XmlSerializer leaves out an element whose property is Nothing.
''' </summary>
<SerializableAttribute(),  _
 XmlTypeAttribute(AnonymousType:=true),  _
 DebuggerStepThroughAttribute(),  _
 DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Public Class NewProperty
    
    Private newAddressField As Address
    
    Private newNameField As Name
    
    Private newContactField As Contact
    
    <XmlElementAttribute("NewAddress")>  _
    Public Property Address() As Address
        Get
            Return Me.newAddressField
        End Get
        Set
            Me.newAddressField = value
        End Set
    End Property
    
    <XmlElementAttribute("NewName")>  _
    Public Property Name() As Name
        Get
            Return Me.newNameField
        End Get
        Set
            Me.newNameField = value
        End Set
    End Property
    
    <XmlElementAttribute("NewContact")>  _
    Public Property Contact() As Contact
        Get
            Return Me.newContactField
        End Get
        Set
            Me.newContactField = value
        End Set
    End Property
End Class


''' <summary>
''' Holds two borrower names but only one contact and one address, so both borrowers share the same
''' contact details and address in the XML.
''' </summary>
<SerializableAttribute(),  _
 XmlTypeAttribute(AnonymousType:=true),  _
 DebuggerStepThroughAttribute(),  _
 DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Public Class Borrowers
    
    Private borrower1NameField As Name
    
    Private borrower2NameField As Name
    
    Private borrowersContactField As Contact
    
    Private borrowersAddressField As Address
    
    ''' <summary>
    ''' Name1 and Name2 serialize as Borrower1Name and Borrower2Name. The order here follows the
    ''' declaration order, which the XmlSerializer uses when it writes the elements.
    ''' </summary>
    <XmlElementAttribute("Borrower1Name")>  _
    Public Property Name1() As Name
        Get
            Return Me.borrower1NameField
        End Get
        Set
            Me.borrower1NameField = value
        End Set
    End Property
    
    <XmlElementAttribute("Borrower2Name")>  _
    Public Property Name2() As Name
        Get
            Return Me.borrower2NameField
        End Get
        Set
            Me.borrower2NameField = value
        End Set
    End Property
    
    <XmlElementAttribute("BorrowersContact")>  _
    Public Property Contact() As Contact
        Get
            Return Me.borrowersContactField
        End Get
        Set
            Me.borrowersContactField = value
        End Set
    End Property
    
    <XmlElementAttribute("BorrowersAddress")>  _
    Public Property Address() As Address
        Get
            Return Me.borrowersAddressField
        End Get
        Set
            Me.borrowersAddressField = value
        End Set
    End Property
End Class


''' <summary>
''' Has no data of its own and only nests two sub-objects, giving &lt;EAFirm&gt; and
''' &lt;EAProcessor&gt; child elements. A caller must create each child before setting its members,
''' or the chained access fails on Nothing.
''' </summary>
<SerializableAttribute(),  _
 XmlTypeAttribute(AnonymousType:=true),  _
 DebuggerStepThroughAttribute(),  _
 DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Public Class EA
    
    Private eAFirmField As EAFirm
    
    Private eAProcessorField As EAProcessor
    
    <XmlElementAttribute("EAFirm")>  _
    Public Property Firm() As EAFirm
        Get
            Return Me.eAFirmField
        End Get
        Set
            Me.eAFirmField = value
        End Set
    End Property
    
    <XmlElementAttribute("EAProcessor")>  _
    Public Property Processor() As EAProcessor
        Get
            Return Me.eAProcessorField
        End Get
        Set
            Me.eAProcessorField = value
        End Set
    End Property
End Class


<SerializableAttribute(),  _
 XmlTypeAttribute(AnonymousType:=true),  _
 DebuggerStepThroughAttribute(),  _
 DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Public Class EAFirm
    
    ''' <summary>
    ''' Unlike the other roles, the firm's name is a plain String rather than the structured Name
    ''' type, so it serializes as text content instead of nested name elements.
    ''' </summary>
    Private eAFirmNameField As String
    
    Private eAFirmIDField As String
    
    Private eAFirmContactField As Contact
    
    Private eAFirmAddressField As Address
    
    <XmlElementAttribute("EAFirmName")>  _
    Public Property Name() As String
        Get
            Return Me.eAFirmNameField
        End Get
        Set
            Me.eAFirmNameField = value
        End Set
    End Property
    
    <XmlElementAttribute("EAFirmID")>  _
    Public Property ID() As String
        Get
            Return Me.eAFirmIDField
        End Get
        Set
            Me.eAFirmIDField = value
        End Set
    End Property
    
    <XmlElementAttribute("EAFirmContact")>  _
    Public Property Contact() As Contact
        Get
            Return Me.eAFirmContactField
        End Get
        Set
            Me.eAFirmContactField = value
        End Set
    End Property
    
    <XmlElementAttribute("EAFirmAddress")>  _
    Public Property Address() As Address
        Get
            Return Me.eAFirmAddressField
        End Get
        Set
            Me.eAFirmAddressField = value
        End Set
    End Property
End Class


<SerializableAttribute(),  _
 XmlTypeAttribute(AnonymousType:=true),  _
 DebuggerStepThroughAttribute(),  _
 DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Public Class EAProcessor
    
    ''' <summary>
    ''' The processor has only a name. Contact and address details for the EA come from EAFirm.
    ''' </summary>
    Private eAProcessorNameField As Name
    
    <XmlElementAttribute("EAProcessorName")>  _
    Public Property Name() As Name
        Get
            Return Me.eAProcessorNameField
        End Get
        Set
            Me.eAProcessorNameField = value
        End Set
    End Property
End Class


''' <summary>
''' Same name, contact and address layout as the other roles, with Access-prefixed element names.
''' </summary>
<SerializableAttribute(),  _
 XmlTypeAttribute(AnonymousType:=true),  _
 DebuggerStepThroughAttribute(),  _
 DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")>  _
Public Class Access
    
    Private accessNameField As Name
    
    Private accessContactField As Contact
    
    Private accessAddressField As Address
    
    <XmlElementAttribute("AccessName")>  _
    Public Property Name() As Name
        Get
            Return Me.accessNameField
        End Get
        Set
            Me.accessNameField = value
        End Set
    End Property
    
    <XmlElementAttribute("AccessContact")>  _
    Public Property Contact() As Contact
        Get
            Return Me.accessContactField
        End Get
        Set
            Me.accessContactField = value
        End Set
    End Property
    
    <XmlElementAttribute("AccessAddress")>  _
    Public Property Address() As Address
        Get
            Return Me.accessAddressField
        End Get
        Set
            Me.accessAddressField = value
        End Set
    End Property
End Class

''' <summary>
''' A plain pair of public String fields with no serialization attributes. The parameterless
''' constructor leaves both fields Nothing.
''' </summary>
Public Class VExLender
    Public ID, Name As String
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The parameters have the same names as the fields, so Me. is needed to reach the fields.
    ''' Without it, each assignment would write the parameter back to itself and leave the fields
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal ID As String, ByVal Name As String)
        Me.ID = ID
        Me.Name = Name
    End Sub
End Class

''' <summary>
''' Same ID/Name layout as VExLender, declared on separate lines. It is a separate type, so the two
''' are not interchangeable.
''' </summary>
Public Class VExReportType
    Public ID As String
    Public Name As String
    Public Sub New()
    End Sub
    ''' <summary>
    ''' As in VExLender, Me. picks out the fields over the parameters of the same name.
    ''' </summary>
    Public Sub New(ByVal ID As String, ByVal Name As String)
        Me.ID = ID
        Me.Name = Name
    End Sub
End Class

''' <summary>
''' Third ID/Name holder with the same constructor pair. An instance built with New() has both
''' fields Nothing until they are assigned.
''' </summary>
Public Class VExValuer
    Public ID As String
    Public Name As String
    Public Sub New()
    End Sub
    Public Sub New(ByVal ID As String, ByVal Name As String)
        Me.ID = ID
        Me.Name = Name
    End Sub
End Class
End Namespace
