Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

' The classes of the L&G message v1.3 that lGMessage.v1.3.xsd.vb lacks: the root element message
' with its M_content and Application holders, and the home_address element that Personal_client
' and its future_communication_channels refer to. home_address refers to an address by id, as
' the doctor's surgery_address does.

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class message
    
    ''' <summary>
    ''' Backing store of M_control, one of the two children of the root element message. While it is
    ''' Nothing the serializer writes no M_control element, and reading a message without one leaves
    ''' it Nothing.
    ''' </summary>
    Private m_controlField As messageM_control
    
    ''' <summary>
    ''' Backing store of M_content, where the path message → M_content → Application starts that
    ''' leads to the Personal_client and Product entries.
    ''' </summary>
    Private m_contentField As messageM_content
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property M_control() As messageM_control
        Get
            Return Me.m_controlField
        End Get
        Set
            ' The setter keeps the object it is given and checks nothing, so a message can be
            ' built part by part, in any order, before it is serialized.
            Me.m_controlField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property M_content() As messageM_content
        Get
            Return Me.m_contentField
        End Get
        Set
            Me.m_contentField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class messageM_content
    
    ''' <summary>
    ''' The only child M_content holds. An M_content whose Application is Nothing is still written,
    ''' as an empty element.
    ''' </summary>
    Private applicationField As messageM_contentApplication
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property Application() As messageM_contentApplication
        Get
            Return Me.applicationField
        End Get
        Set
            Me.applicationField = value
        End Set
    End Property
End Class

''' <summary>
''' One Personal_client for each life (two for joint lives); the product's life_assured entries
''' name them by id.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class messageM_contentApplication
    
    ''' <summary>
    ''' With XmlElement on an array, each item is written as its own Personal_client element
    ''' directly under Application, with no wrapping list element, in the order of the array.
    ''' Nothing or an empty array writes none.
    ''' </summary>
    Private personal_clientField() As messageM_contentApplicationPersonal_client
    
    ''' <summary>
    ''' Backing store of the one Product element of the application.
    ''' </summary>
    Private productField As messageM_contentApplicationProduct
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Personal_client", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property Personal_client() As messageM_contentApplicationPersonal_client()
        Get
            Return Me.personal_clientField
        End Get
        Set
            ' The array itself is kept, not a copy, so items changed in the caller's array
            ' afterwards are changed here too.
            Me.personal_clientField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property Product() As messageM_contentApplicationProduct
        Get
            Return Me.productField
        End Get
        Set
            Me.productField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class home_address
    
    ''' <summary>
    ''' Written as the attribute address_id of home_address rather than as a child element. Nothing
    ''' leaves the attribute out.
    ''' </summary>
    Private address_idField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property address_id() As String
        Get
            Return Me.address_idField
        End Get
        Set
            ' Nothing here checks that the id matches an address held in the message.
            Me.address_idField = value
        End Set
    End Property
End Class
