' Defines the XML data shapes for addresses, contact details and a solicitor third party, laid out
' for XmlSerializer with every class under one shared XML namespace. Every class other than
' mbDataEntity derives from it, directly or through mbAddressDetails, mbContactDetails or the
' third-party class, and so inherits Id and a saved-values string. Many role-specific subclasses
' add no members and exist only so each role is written with its own xsi:type. Optional value-type
' members are paired with XmlIgnore'd Specified flags, and callers must set those flags before
' serializing or the values are left out. Option Strict Off lets implicit narrowing conversions
' and late-bound calls compile here, so type mismatches surface only at run time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MBIntegration
    
    ''' <summary>
    ''' mbDataEntity is the common root. Each XmlInclude entry tells XmlSerializer about a derived
    ''' type, so a member or parameter declared as mbDataEntity can hold that type and is written
    ''' with an xsi:type naming it. A new subclass that is registered neither here nor on an
    ''' intermediate base fails when serialized through such a member, and XmlSerializer raises an
    ''' InvalidOperationException. Each GetType in the list must resolve at compile time. Because of
    ''' this, renaming or deleting a listed class without also editing its entry stops the build.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbPreviousAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbThirdPartyOfmbEmployerAddressmbEmployerContactKdkCzYvq)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbPreviousEmployer)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEmployer)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbMonthlyExpenditure)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbCreditCards)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbClientObject)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbApplicant)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbAccountant)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbThirdPartyOfmbAccountantAddressmbAccountantContactKdkCzYvq)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbLandlordAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbPropertyAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEmployerAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbBankAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbIntermediaryAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEstateAgentAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbApplicantAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbSolicitorAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbAccountantAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbCurrentAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbDoctorAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbAddressDetails)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbDoctorContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEstateAgentContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbLandLordContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbBankContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbApplicantContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEmployerContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbIntermediaryContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbSolicitorContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbAccountantContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbContactDetails)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbAffordability)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbExpenditure)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbThirdPartyOfmbSolicitorAddressmbSolicitorContactKdkCzYvq)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbHPLoanAndRentalAgreements)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbIncome)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbBank)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbThirdPartyOfmbBankAddressmbBankContactKdkCzYvq)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbCreditHistory)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbArrears)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbBankruptcy)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbCCJ)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbIVA)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbDoctor)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbThirdPartyOfmbDoctorAddressmbDoctorContactKdkCzYvq)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEmploymentDetails)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbCurrentEmployer)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbLandlord)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbThirdPartyOfmbLandlordAddressmbLandLordContactKdkCzYvq)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEstateAgent)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbThirdPartyOfmbEstateAgentAddressmbEstateAgentContactKdkCzYvq)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbFilter)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbIntermediary)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbThirdPartyOfmbIntermediaryAddressmbIntermediaryContactKdkCzYvq)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbMortgageProduct)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbProduct)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbPropertyDetails)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbSolicitor)),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbDataEntity
        
        ''' <summary>
        ''' Holds the entity id. An Integer can never be Nothing, so whether an id is present is
        ''' recorded by idFieldSpecified instead. If that flag is False, no Id element is written
        ''' even when this field is non-zero. For example, Id = 42 with IdSpecified left False sends
        ''' no Id at all.
        ''' </summary>
        Private idField As Integer
        
        ''' <summary>
        ''' Starts False on every new instance. XmlSerializer sets it to True when it reads an Id
        ''' element, so an entity that arrived with an id writes that id again when it is re-sent
        ''' unchanged.
        ''' </summary>
        Private idFieldSpecified As Boolean
        
        ''' <summary>
        ''' Carries a block of text, despite its name suggesting markup. When serialized, any angle
        ''' brackets inside are escaped as character data rather than nested as child elements. It
        ''' has no Specified companion, and because IsNullable is true, Nothing is written as an
        ''' element marked xsi:nil rather than being omitted.
        ''' </summary>
        Private lastSavedValuesAsXML_ReadOnlyField As String
        
        '''<remarks/>
        Public Property Id() As Integer
            Get
                ' Returns the stored number with no interpretation. Zero is not treated as "no id"
                ' anywhere in this class; only the Specified flag decides whether the value
                ' travels.
                Return Me.idField
            End Get
            Set
                ' Storing an id here leaves IdSpecified untouched. Callers assigning an id for
                ' sending must also set IdSpecified to True, or the assignment has no effect on
                ' the XML.
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IdSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. XmlSerializer links it to Id
                ' purely through the naming pattern of a property name followed by Specified, so
                ' renaming either property silently breaks the pairing.
                Return Me.idFieldSpecified
            End Get
            Set
                ' Setting True while idField is still at its default sends an Id of 0, not an
                ' absent Id.
                Me.idFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LastSavedValuesAsXML_ReadOnly() As String
            Get
                ' The property name ends in ReadOnly, but this getter and the setter below give
                ' full read and write access. Nothing in this class restricts who changes the
                ' value.
                Return Me.lastSavedValuesAsXML_ReadOnlyField
            End Get
            Set
                ' Any string is accepted without parsing or checking that it is well-formed XML.
                Me.lastSavedValuesAsXML_ReadOnlyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbSolicitor)),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbThirdPartyOfmbSolicitorAddressmbSolicitorContactKdkCzYvq
        Inherits mbDataEntity
        
        ''' <summary>
        ''' The third-party shape ties one solicitor address and one solicitor contact together
        ''' under a name, each with a separate nullable id. Its XmlInclude registers mbSolicitor,
        ''' which adds nothing of its own. A member typed as this class can therefore carry an
        ''' mbSolicitor and have it written with that type name. XmlSerializer writes the inherited
        ''' Id and LastSavedValuesAsXML_ReadOnly before these members, then these in declaration
        ''' order. Reordering the properties changes the element order sent.
        ''' </summary>
        Private addressField As mbSolicitorAddress
        
        ''' <summary>
        ''' Stored independently of Address. Nothing here keeps it equal to Address.Id, so the two
        ''' can disagree. For example, Address.Id = 7 can sit alongside AddressId_ReadOnly = 9, and
        ''' both values are sent as given.
        ''' </summary>
        Private addressId_ReadOnlyField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Together with IsNullable on the property, this flag gives three outcomes. With the flag
        ''' False, the element is omitted. With the flag True and the value Nothing, the element is
        ''' written marked nil. With the flag True and a number, that number is written.
        ''' </summary>
        Private addressId_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Typed as mbSolicitorContact, so only that class or a subclass can be assigned. The
        ''' contact carries its own Name, which is separate from nameField below.
        ''' </summary>
        Private contactField As mbSolicitorContact
        
        ''' <summary>
        ''' Follows the same pattern as the address id. It is not derived from Contact.Id and is
        ''' never updated when Contact changes.
        ''' </summary>
        Private contactId_ReadOnlyField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Defaults to False. A contact id assigned without setting this flag is not written at
        ''' all.
        ''' </summary>
        Private contactId_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Names the third party as a whole and is written as a direct child element. Contact.Name,
        ''' by contrast, is nested inside the Contact element, so the two may hold different text.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address() As mbSolicitorAddress
            Get
                ' Returns the stored reference itself. Changes made through the returned object
                ' are therefore visible through this property.
                Return Me.addressField
            End Get
            Set
                ' Assigning Nothing is allowed. Because there is no Specified flag and IsNullable
                ' is true, the Address element is then written marked nil rather than dropped.
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AddressId_ReadOnly() As System.Nullable(Of Integer)
            Get
                ' Returns Nothing when no address id has been stored. That value is still sent as
                ' a nil element whenever AddressId_ReadOnlySpecified is True.
                Return Me.addressId_ReadOnlyField
            End Get
            Set
                ' Despite the ReadOnly suffix, any value can be stored here. Storing one does not
                ' turn on the Specified flag.
                Me.addressId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AddressId_ReadOnlySpecified() As Boolean
            Get
                ' Read by XmlSerializer when writing, to decide whether AddressId_ReadOnly
                ' appears. Written by it when reading, if the element was present in the incoming
                ' XML.
                Return Me.addressId_ReadOnlyFieldSpecified
            End Get
            Set
                ' Must be set to True by the caller before serialization for a stored address id
                ' to be sent.
                Me.addressId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Contact() As mbSolicitorContact
            Get
                ' Returns the stored contact reference, or Nothing if none was assigned.
                Return Me.contactField
            End Get
            Set
                ' Stores the reference as given. Nothing is written as a nil Contact element,
                ' because this property has no Specified companion.
                Me.contactField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ContactId_ReadOnly() As System.Nullable(Of Integer)
            Get
                ' Independent of Contact. It can hold a value even when Contact is Nothing.
                Return Me.contactId_ReadOnlyField
            End Get
            Set
                ' Setting this alone does not cause it to be sent. ContactId_ReadOnlySpecified
                ' must also be True.
                Me.contactId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ContactId_ReadOnlySpecified() As Boolean
            Get
                ' The flag the serializer checks before writing ContactId_ReadOnly.
                Return Me.contactId_ReadOnlyFieldSpecified
            End Get
            Set
                ' Setting True with a Nothing id produces an explicit nil element, which differs
                ' from leaving the element out.
                Me.contactId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                ' Returns whatever text was stored, without trimming or defaulting.
                Return Me.nameField
            End Get
            Set
                ' No length or content checks are made on the name.
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbSolicitorAddress
        Inherits mbAddressDetails
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbSolicitorAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbLandlordAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbPropertyAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEmployerAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbBankAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbIntermediaryAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbPreviousAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEstateAgentAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbApplicantAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbAccountantAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbCurrentAddress)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbDoctorAddress)),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbAddressDetails
        Inherits mbDataEntity
        
        ''' <summary>
        ''' mbAddressDetails holds the address fields shared by every role-specific address. Its
        ''' XmlInclude list registers twelve subclasses. All but mbCurrentAddress and
        ''' mbPreviousAddress add no members, differing only in the xsi:type name they are written
        ''' with. Every field is a string with no format checks, so values such as "12A" in
        ''' HouseNumber pass through unchanged. Each property has IsNullable true, so an unset field
        ''' is sent as a nil element rather than omitted.
        ''' </summary>
        Private countryField As String
        
        ''' <summary>
        ''' County is kept as a separate element from District and Town. No field is combined with
        ''' or derived from another field.
        ''' </summary>
        Private countyField As String
        
        Private districtField As String
        
        ''' <summary>
        ''' Kept as text, so flat identifiers that are not numbers are preserved exactly.
        ''' </summary>
        Private flatNumberField As String
        
        Private houseNameField As String
        
        ''' <summary>
        ''' Kept as a string rather than a number, so leading zeros and letter suffixes survive a
        ''' round trip.
        ''' </summary>
        Private houseNumberField As String
        
        ''' <summary>
        ''' Stored without any normalization of case or spacing. Two spellings of the same code are
        ''' kept as two different values.
        ''' </summary>
        Private postalCodeField As String
        
        Private streetField As String
        
        Private townField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Country() As String
            Get
                ' Each getter here returns the raw field, and Nothing stays Nothing.
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property County() As String
            Get
                Return Me.countyField
            End Get
            Set
                Me.countyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property District() As String
            Get
                Return Me.districtField
            End Get
            Set
                Me.districtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FlatNumber() As String
            Get
                Return Me.flatNumberField
            End Get
            Set
                Me.flatNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property HouseName() As String
            Get
                Return Me.houseNameField
            End Get
            Set
                Me.houseNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property HouseNumber() As String
            Get
                Return Me.houseNumberField
            End Get
            Set
                Me.houseNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PostalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                ' Assigning a postal code performs no lookup. Country, Town and the other fields
                ' are not filled in from it.
                Me.postalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Street() As String
            Get
                Return Me.streetField
            End Get
            Set
                Me.streetField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Town() As String
            Get
                Return Me.townField
            End Get
            Set
                Me.townField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbDoctorAddress
        Inherits mbAddressDetails
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbCurrentAddress
        Inherits mbAddressDetails
        
        ''' <summary>
        ''' The date from which the current address applies. It is nullable and paired with a
        ''' Specified flag, so it follows the same three-state rule as the third-party ids: omitted
        ''' when the flag is False, nil when the flag is True and the value is Nothing, and written
        ''' otherwise.
        ''' </summary>
        Private dateFromField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' A non-Nothing DateFrom is still not sent while this flag is False. Callers filling in
        ''' the date must also set DateFromSpecified.
        ''' </summary>
        Private dateFromFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateFrom() As System.Nullable(Of Date)
            Get
                ' Returns Nothing if no start date was ever stored.
                Return Me.dateFromField
            End Get
            Set
                ' The value is stored as given, with no check against today or any other date.
                Me.dateFromField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateFromSpecified() As Boolean
            Get
                ' XmlSerializer reads this flag to decide whether to emit DateFrom, and sets it
                ' when an incoming DateFrom element is read.
                Return Me.dateFromFieldSpecified
            End Get
            Set
                Me.dateFromFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbAccountantAddress
        Inherits mbAddressDetails
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbApplicantAddress
        Inherits mbAddressDetails
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbEstateAgentAddress
        Inherits mbAddressDetails
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbPreviousAddress
        Inherits mbAddressDetails
        
        ''' <summary>
        ''' A previous address carries both a start and an end date. Each date has its own Specified
        ''' flag, so either date can be sent without the other.
        ''' </summary>
        Private dateFromField As System.Nullable(Of Date)
        
        Private dateFromFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored independently of dateFromField. An end date earlier than the start date is
        ''' accepted and sent as is.
        ''' </summary>
        Private dateToField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Must be True for DateTo to be written. If this flag and DateFromSpecified are both
        ''' False, the previous address goes out with no dates at all.
        ''' </summary>
        Private dateToFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateFrom() As System.Nullable(Of Date)
            Get
                Return Me.dateFromField
            End Get
            Set
                Me.dateFromField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateFromSpecified() As Boolean
            Get
                Return Me.dateFromFieldSpecified
            End Get
            Set
                Me.dateFromFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTo() As System.Nullable(Of Date)
            Get
                ' Returns Nothing when the end date is unknown.
                Return Me.dateToField
            End Get
            Set
                Me.dateToField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateToSpecified() As Boolean
            Get
                Return Me.dateToFieldSpecified
            End Get
            Set
                ' Setting True with DateTo left as Nothing sends an explicit nil end date.
                Me.dateToFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbIntermediaryAddress
        Inherits mbAddressDetails
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbBankAddress
        Inherits mbAddressDetails
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbEmployerAddress
        Inherits mbAddressDetails
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbPropertyAddress
        Inherits mbAddressDetails
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbLandlordAddress
        Inherits mbAddressDetails
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbSolicitorContact
        Inherits mbContactDetails
        
        ''' <summary>
        ''' mbSolicitorContact adds a Name to the five inherited contact fields. XmlSerializer
        ''' writes it after Email, Fax, HomeTel, MobileTel and WorkTel, because base-class members
        ''' are written first.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbDoctorContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEmployerContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbBankContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbSolicitorContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbApplicantContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbEstateAgentContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbLandLordContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbAccountantContact)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mbIntermediaryContact)),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbContactDetails
        Inherits mbDataEntity
        
        ''' <summary>
        ''' mbContactDetails holds the contact channels common to every role. Its XmlInclude list
        ''' registers nine subclasses. Seven of them add a Name, mbApplicantContact adds
        ''' BestTimeToContact instead, and mbBankContact adds nothing. All five fields are free
        ''' strings, so leading zeros and plus signs in phone numbers are kept exactly as entered.
        ''' </summary>
        Private emailField As String
        
        ''' <summary>
        ''' Like the other contact fields here, an unset fax is written as a nil element rather than
        ''' left out.
        ''' </summary>
        Private faxField As String
        
        Private homeTelField As String
        
        Private mobileTelField As String
        
        Private workTelField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Email() As String
            Get
                ' No email format is checked when the value is stored or read.
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Fax() As String
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property HomeTel() As String
            Get
                Return Me.homeTelField
            End Get
            Set
                ' Home, mobile and work numbers are three separate fields. Setting one never fills
                ' in another.
                Me.homeTelField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MobileTel() As String
            Get
                Return Me.mobileTelField
            End Get
            Set
                Me.mobileTelField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property WorkTel() As String
            Get
                Return Me.workTelField
            End Get
            Set
                Me.workTelField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbAccountantContact
        Inherits mbContactDetails
        
        ''' <summary>
        ''' Each contact subclass declares its own Name field. A change to this one's type or
        ''' attributes does not carry over to the other role contacts.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                ' Returns the stored name, or Nothing if unset.
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbIntermediaryContact
        Inherits mbContactDetails
        
        ''' <summary>
        ''' A separate Name declaration with the same pattern and the same nil-when-Nothing behavior
        ''' as the other named contacts.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbEmployerContact
        Inherits mbContactDetails
        
        ''' <summary>
        ''' A separate name field for employer contacts. It is not linked to any employer record.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbApplicantContact
        Inherits mbContactDetails
        
        ''' <summary>
        ''' BestTimeToContact is stored as free text and is never parsed as a time. A value such as
        ''' "evenings" is kept exactly as entered.
        ''' </summary>
        Private bestTimeToContactField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BestTimeToContact() As String
            Get
                ' Returns the text unchanged.
                Return Me.bestTimeToContactField
            End Get
            Set
                Me.bestTimeToContactField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbBankContact
        Inherits mbContactDetails
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbLandLordContact
        Inherits mbContactDetails
        
        ''' <summary>
        ''' The class is spelled mbLandLordContact, while the matching address is mbLandlordAddress.
        ''' XmlSerializer uses each class name as the XML type name, so the casing on the wire
        ''' differs between the two and must be kept as it is.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbEstateAgentContact
        Inherits mbContactDetails
        
        ''' <summary>
        ''' Holds the estate agent contact's own name, written after the inherited contact fields.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbDoctorContact
        Inherits mbContactDetails
        
        ''' <summary>
        ''' Holds the doctor contact's name. Like every Name field in this file, it accepts Nothing
        ''' and writes it as nil.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                ' Returns the stored text without trimming.
                Return Me.nameField
            End Get
            Set
                ' Stores any string, including one made only of spaces.
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbSolicitor
        Inherits mbThirdPartyOfmbSolicitorAddressmbSolicitorContactKdkCzYvq
    End Class
    
End Namespace
