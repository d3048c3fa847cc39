Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

''' <summary>
''' Holds the data of an XML message as plain objects that XmlSerializer turns into nested elements
''' and back. The parts are a personal client record with contact details, addresses, communication
''' preferences and a doctor; a product whose risk benefit carries a cover term, lives assured and a
''' lump sum amount; and a control block naming the message type, version and the two parties. Each
''' class is only private fields behind get/set properties with no logic, so every value passes
''' through unchanged and unchecked, almost all of it as text. The attributes decide the XML shape:
''' XmlElement with Unqualified form writes a child element with no namespace, XmlAttribute writes
''' an attribute, and XmlText writes the element's own content. The serializer walks from an outer
''' object into each nested property, and a null member is left out of the output, except for the
''' nullable amount.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class messageM_contentApplicationPersonal_client
    
    ''' <summary>
    ''' Every scalar field of the client is a String, so titles, dates and indicators are written
    ''' and read exactly as text, with no parsing, range or format checks.
    ''' </summary>
    Private titleField As String
    
    Private forenamesField As String
    
    Private surnameField As String
    
    Private sexField As String
    
    Private marital_statusField As String
    
    ''' <summary>
    ''' Kept as a String rather than a Date, so the serializer never reformats it; whatever text the
    ''' caller stores appears unchanged inside the date_of_birth element.
    ''' </summary>
    Private date_of_birthField As String
    
    ''' <summary>
    ''' Telephone numbers stay as text, which keeps leading zeros, spaces and plus signs that a
    ''' numeric type would drop.
    ''' </summary>
    Private daytime_telephone_numberField As String
    
    Private evening_telephone_numberField As String
    
    Private mobile_telephone_numberField As String
    
    Private e_mail_addressField As String
    
    ''' <summary>
    ''' Its type is declared outside this file, and its property has no XmlElementAttribute, so it
    ''' uses the serializer's default element form rather than the explicit unqualified form of its
    ''' siblings.
    ''' </summary>
    Private home_addressField As home_address
    
    ''' <summary>
    ''' This object holds its own home_address, so one client can carry two separate address blocks:
    ''' one directly under the client element and one nested inside future_communication_channels.
    ''' </summary>
    Private future_communication_channelsField As messageM_contentApplicationPersonal_clientFuture_communication_channels
    
    ''' <summary>
    ''' Null by default; when it is left unset, no doctor element is written at all.
    ''' </summary>
    Private doctorField As messageM_contentApplicationPersonal_clientDoctor
    
    Private smoker_indField As String
    
    ''' <summary>
    ''' Written as an attribute of the client element rather than a child element; a null value
    ''' leaves the attribute out.
    ''' </summary>
    Private idField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property title() As String
        Get
            ' Returns the stored text unchanged; a null here means the title element is omitted on
            ' serialization.
            Return Me.titleField
        End Get
        Set
            ' Stores the text without checks; during deserialization the serializer calls this
            ' setter when it reads an unqualified title element.
            Me.titleField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property forenames() As String
        Get
            Return Me.forenamesField
        End Get
        Set
            Me.forenamesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property surname() As String
        Get
            Return Me.surnameField
        End Get
        Set
            Me.surnameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property sex() As String
        Get
            Return Me.sexField
        End Get
        Set
            ' Free text with no fixed set of allowed values enforced here; any string is accepted
            ' and written back out.
            Me.sexField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property marital_status() As String
        Get
            Return Me.marital_statusField
        End Get
        Set
            Me.marital_statusField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property date_of_birth() As String
        Get
            Return Me.date_of_birthField
        End Get
        Set
            ' An empty string and a null behave differently on output: an empty string gives an
            ' empty date_of_birth element, while null gives none.
            Me.date_of_birthField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property daytime_telephone_number() As String
        Get
            Return Me.daytime_telephone_numberField
        End Get
        Set
            Me.daytime_telephone_numberField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property evening_telephone_number() As String
        Get
            Return Me.evening_telephone_numberField
        End Get
        Set
            Me.evening_telephone_numberField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property mobile_telephone_number() As String
        Get
            Return Me.mobile_telephone_numberField
        End Get
        Set
            Me.mobile_telephone_numberField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property e_mail_address() As String
        Get
            Return Me.e_mail_addressField
        End Get
        Set
            Me.e_mail_addressField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property home_address() As home_address
        Get
            ' To change how this element is named or qualified, an XmlElementAttribute must be
            ' added here, because none is present.
            Return Me.home_addressField
        End Get
        Set
            Me.home_addressField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property future_communication_channels() As messageM_contentApplicationPersonal_clientFuture_communication_channels
        Get
            ' Returns the channels object as stored; while it is null, no
            ' future_communication_channels element appears.
            Return Me.future_communication_channelsField
        End Get
        Set
            Me.future_communication_channelsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property doctor() As messageM_contentApplicationPersonal_clientDoctor
        Get
            Return Me.doctorField
        End Get
        Set
            Me.doctorField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property smoker_ind() As String
        Get
            ' The indicator is plain text; any meaning given to its values belongs to the code
            ' that reads it.
            Return Me.smoker_indField
        End Get
        Set
            Me.smoker_indField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set
            ' Set during deserialization from the id attribute; if the attribute is absent, the
            ' field stays Nothing.
            Me.idField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationPersonal_clientFuture_communication_channels
    
    ''' <summary>
    ''' The only member of the channels element, so that element holds at most a single home_address
    ''' child.
    ''' </summary>
    Private home_addressField As home_address
    
    '''<remarks/>
    Public Property home_address() As home_address
        Get
            ' Like the client's own home_address, this property carries no XmlElementAttribute, so
            ' both nested addresses use the same default element form.
            Return Me.home_addressField
        End Get
        Set
            Me.home_addressField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationPersonal_clientDoctor
    
    ''' <summary>
    ''' The four doctor members split into three child elements and one attribute, time_qualifier.
    ''' </summary>
    Private surgery_nameField As String
    
    Private contact_telephone_numberField As String
    
    ''' <summary>
    ''' Its type has only an attribute, so this serializes as an element with no content, such as a
    ''' surgery_address element whose only content is its address_id attribute.
    ''' </summary>
    Private surgery_addressField As messageM_contentApplicationPersonal_clientDoctorSurgery_address
    
    ''' <summary>
    ''' Written as an attribute of the doctor element; nothing here limits or interprets its value.
    ''' </summary>
    Private time_qualifierField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property surgery_name() As String
        Get
            Return Me.surgery_nameField
        End Get
        Set
            Me.surgery_nameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property contact_telephone_number() As String
        Get
            ' Returns the stored text as is; no telephone format is checked.
            Return Me.contact_telephone_numberField
        End Get
        Set
            Me.contact_telephone_numberField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property surgery_address() As messageM_contentApplicationPersonal_clientDoctorSurgery_address
        Get
            Return Me.surgery_addressField
        End Get
        Set
            Me.surgery_addressField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property time_qualifier() As String
        Get
            Return Me.time_qualifierField
        End Get
        Set
            Me.time_qualifierField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationPersonal_clientDoctorSurgery_address
    
    ''' <summary>
    ''' The only member of the surgery address, so the element itself never carries child elements
    ''' or text.
    ''' </summary>
    Private address_idField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property address_id() As String
        Get
            Return Me.address_idField
        End Get
        Set
            ' Stores the attribute text; nothing here checks that it matches an address held
            ' elsewhere in the message.
            Me.address_idField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationProduct
    
    ''' <summary>
    ''' Text that is never compared with the number of entries in risk_cover's life_assured array;
    ''' keeping the two consistent is left to the caller.
    ''' </summary>
    Private number_of_lives_assuredField As String
    
    Private quote_detailsField As messageM_contentApplicationProductQuote_details
    
    Private risk_benefitField As messageM_contentApplicationProductRisk_benefit
    
    ''' <summary>
    ''' The product's type and product_code are written as attributes of the product element, after
    ''' its child elements are defined.
    ''' </summary>
    Private typeField As String
    
    Private product_codeField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property number_of_lives_assured() As String
        Get
            Return Me.number_of_lives_assuredField
        End Get
        Set
            Me.number_of_lives_assuredField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property quote_details() As messageM_contentApplicationProductQuote_details
        Get
            ' Returns the quote details object; a null value drops the whole quote_details
            ' element, including its date.
            Return Me.quote_detailsField
        End Get
        Set
            Me.quote_detailsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property risk_benefit() As messageM_contentApplicationProductRisk_benefit
        Get
            Return Me.risk_benefitField
        End Get
        Set
            Me.risk_benefitField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property product_code() As String
        Get
            Return Me.product_codeField
        End Get
        Set
            Me.product_codeField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationProductQuote_details
    
    ''' <summary>
    ''' The quote date is text, so its format is whatever the producer of the message used.
    ''' </summary>
    Private dateField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property [date]() As String
        Get
            Return Me.dateField
        End Get
        Set
            Me.dateField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationProductRisk_benefit
    
    ''' <summary>
    ''' Reaching the cover years takes three element levels: cover_period, then term, then years.
    ''' For example, a ten-year term serializes as years text of 10 nested inside term inside
    ''' cover_period.
    ''' </summary>
    Private cover_periodField As messageM_contentApplicationProductRisk_benefitCover_period
    
    Private risk_coverField As messageM_contentApplicationProductRisk_benefitRisk_cover
    
    ''' <summary>
    ''' The risk benefit carries its own id and type attributes, separate from the product's type
    ''' attribute of the same name.
    ''' </summary>
    Private idField As String
    
    Private typeField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cover_period() As messageM_contentApplicationProductRisk_benefitCover_period
        Get
            Return Me.cover_periodField
        End Get
        Set
            Me.cover_periodField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property risk_cover() As messageM_contentApplicationProductRisk_benefitRisk_cover
        Get
            ' Returns the risk cover object that holds the lives assured and the lump sum; if it
            ' is null, neither is written.
            Return Me.risk_coverField
        End Get
        Set
            Me.risk_coverField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationProductRisk_benefitCover_period
    
    ''' <summary>
    ''' Only member of the cover period, so a null term leaves an empty cover_period element.
    ''' </summary>
    Private termField As messageM_contentApplicationProductRisk_benefitCover_periodTerm
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property term() As messageM_contentApplicationProductRisk_benefitCover_periodTerm
        Get
            Return Me.termField
        End Get
        Set
            Me.termField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationProductRisk_benefitCover_periodTerm
    
    ''' <summary>
    ''' Kept as text, so values such as "10" or "ten" are both accepted and written unchanged.
    ''' </summary>
    Private yearsField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property years() As String
        Get
            Return Me.yearsField
        End Get
        Set
            Me.yearsField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationProductRisk_benefitRisk_cover
    
    ''' <summary>
    ''' An array with an explicitly named XmlElementAttribute is written as repeated life_assured
    ''' siblings with no wrapping element; two entries give two consecutive life_assured elements,
    ''' and a null array gives none.
    ''' </summary>
    Private life_assuredField() As messageM_contentApplicationProductRisk_benefitRisk_coverLife_assured
    
    Private lump_sum_benefitField As messageM_contentApplicationProductRisk_benefitRisk_coverLump_sum_benefit
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("life_assured", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property life_assured() As messageM_contentApplicationProductRisk_benefitRisk_coverLife_assured()
        Get
            ' Returns the same array instance without copying, so a caller that changes an entry
            ' changes this object's contents.
            Return Me.life_assuredField
        End Get
        Set
            ' Stores the caller's array reference as is; during deserialization the serializer
            ' builds a new array from the repeated elements and assigns it here.
            Me.life_assuredField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property lump_sum_benefit() As messageM_contentApplicationProductRisk_benefitRisk_coverLump_sum_benefit
        Get
            ' Returns the lump sum object; unlike the amount inside it, a null lump sum is simply
            ' left out.
            Return Me.lump_sum_benefitField
        End Get
        Set
            Me.lump_sum_benefitField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationProductRisk_benefitRisk_coverLife_assured
    
    ''' <summary>
    ''' Both members of a life assured entry are attributes, so each life_assured element has no
    ''' child content.
    ''' </summary>
    Private personal_client_idField As String
    
    ''' <summary>
    ''' Sequence numbers are text and are not checked for order, gaps or duplicates across the
    ''' life_assured array.
    ''' </summary>
    Private sequence_numberField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property personal_client_id() As String
        Get
            Return Me.personal_client_idField
        End Get
        Set
            Me.personal_client_idField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property sequence_number() As String
        Get
            Return Me.sequence_numberField
        End Get
        Set
            Me.sequence_numberField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationProductRisk_benefitRisk_coverLump_sum_benefit
    
    ''' <summary>
    ''' This is the only member marked IsNullable, so a null amount is written as an amount element
    ''' with xsi:nil set to true, rather than left out like the other null members.
    ''' </summary>
    Private amountField As messageM_contentApplicationProductRisk_benefitRisk_coverLump_sum_benefitAmount
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
    Public Property amount() As messageM_contentApplicationProductRisk_benefitRisk_coverLump_sum_benefitAmount
        Get
            ' Returns the amount object; after deserializing a nil amount element this is Nothing.
            Return Me.amountField
        End Get
        Set
            Me.amountField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class messageM_contentApplicationProductRisk_benefitRisk_coverLump_sum_benefitAmount
    
    ''' <summary>
    ''' The currency goes in an attribute and the figure goes in the element's text. For example,
    ''' currency "GBP" with Value "250000" serializes as an amount element whose currency attribute
    ''' is GBP and whose text is 250000.
    ''' </summary>
    Private currencyField As String
    
    ''' <summary>
    ''' The figure is kept as text, so no rounding, decimal separator or numeric range is applied.
    ''' </summary>
    Private valueField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            ' Because of XmlTextAttribute, this property gives the element's text content, not a
            ' child element named Value.
            Return Me.valueField
        End Get
        Set
            ' Inside the setter, value is the implicit parameter, which hides the property of the
            ' same name because Visual Basic is case-insensitive, so this line stores the incoming
            ' text.
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class messageM_control
    
    ''' <summary>
    ''' The control block holds four text elements with no attributes; nothing here checks the
    ''' message type or version.
    ''' </summary>
    Private message_typeField As String
    
    ''' <summary>
    ''' The version is plain text; no comparison or compatibility check against any other value
    ''' happens in this class.
    ''' </summary>
    Private message_versionField As String
    
    ''' <summary>
    ''' The initiator and responder ids are stored as given; nothing here requires them to differ or
    ''' to be present.
    ''' </summary>
    Private initiator_idField As String
    
    Private responder_idField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property message_type() As String
        Get
            Return Me.message_typeField
        End Get
        Set
            ' Stores the message type text unchanged; a null value omits the message_type element
            ' from the control block.
            Me.message_typeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property message_version() As String
        Get
            Return Me.message_versionField
        End Get
        Set
            Me.message_versionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property initiator_id() As String
        Get
            Return Me.initiator_idField
        End Get
        Set
            Me.initiator_idField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property responder_id() As String
        Get
            Return Me.responder_idField
        End Get
        Set
            ' Stores the responder id; like every setter in the file, it accepts null, empty or
            ' any other text without complaint.
            Me.responder_idField = value
        End Set
    End Property
End Class
