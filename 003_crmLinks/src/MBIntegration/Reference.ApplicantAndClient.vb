' Defines XML-serializable data classes for an applicant and a client record, plus the result
' holder for an asynchronous StartSession call, all exchanged with a web service through
' XmlSerializer. mbClientObject carries an array of mbApplicant records along with its related
' parties, so a whole client, applicants included, travels as one XML tree. Value-type members are
' paired with Boolean ...Specified properties marked XmlIgnore. XmlSerializer reads those flags to
' decide whether to write an element and sets them when it reads one, so a caller must set both
' the value and its flag. StartSessionCompletedEventArgs unpacks a positional results array into
' typed properties, and throws first if the call failed or was cancelled.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MBIntegration
    
    ''' <summary>
    ''' Serializable lets the runtime serializer copy the private fields. DebuggerStepThrough makes
    ''' the debugger step over these one-line accessors, and DesignerCategory("code") stops the
    ''' designer from opening the class as a visual component. XmlType ties the class to the given
    ''' XML namespace, which must match the namespace the service uses for this type or incoming
    ''' elements will not bind. XmlSerializer writes members inherited from mbDataEntity before the
    ''' ones declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbApplicant
        Inherits mbDataEntity
        
        ''' <summary>
        ''' Holds the related accountant record apart from AccountantId, and nothing in this class
        ''' keeps the two in step, so setting one never updates the other. The same object-plus-id
        ''' pairing repeats for Address, Affordability, Bank, Contact, CreditHistory,
        ''' CurrentAddress, Doctor, Employment and Landlord.
        ''' </summary>
        Private accountantField As mbAccountant
        
        ''' <summary>
        ''' The id is Nullable and its property is marked IsNullable, so it has three wire states.
        ''' The element is omitted when AccountantIdSpecified is False. It is an xsi:nil element
        ''' when the flag is True and the value is Nothing, and a number otherwise.
        ''' </summary>
        Private accountantIdField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' XmlSerializer links this flag to AccountantId through the Specified name suffix. It
        ''' writes the element only when the flag is True and sets the flag to True when it reads
        ''' the element, so after deserialization a False flag means the service sent no
        ''' AccountantId at all.
        ''' </summary>
        Private accountantIdFieldSpecified As Boolean
        
        ''' <summary>
        ''' With IsNullable on the property, a Nothing address is written as an element carrying
        ''' xsi:nil rather than being left out. Reference-typed members in this class have no
        ''' Specified flag, so they are always present in the output.
        ''' </summary>
        Private addressField As mbApplicantAddress
        
        Private addressIdField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Trace: with AddressId = 5 and AddressIdSpecified False, the output holds no AddressId
        ''' element and the service never sees the 5. Setting the flag to True yields an AddressId
        ''' element containing 5.
        ''' </summary>
        Private addressIdFieldSpecified As Boolean
        
        Private affordabilityField As mbAffordability
        
        Private affordabilityIdField As System.Nullable(Of Integer)
        
        Private affordabilityIdFieldSpecified As Boolean
        
        ''' <summary>
        ''' Age is a plain Integer with no nullable form, so an unset age reads as 0. AgeSpecified
        ''' is the only way to tell an absent age from a real 0, and because the element lacks
        ''' IsNullable it is never written as nil.
        ''' </summary>
        Private ageField As Integer
        
        Private ageFieldSpecified As Boolean
        
        Private bankField As mbBank
        
        Private bankIdField As System.Nullable(Of Integer)
        
        Private bankIdFieldSpecified As Boolean
        
        Private contactField As mbApplicantContact
        
        Private contactIdField As System.Nullable(Of Integer)
        
        Private contactIdFieldSpecified As Boolean
        
        Private creditHistoryField As mbCreditHistory
        
        Private creditHistoryIdField As System.Nullable(Of Integer)
        
        Private creditHistoryIdFieldSpecified As Boolean
        
        Private currentAddressField As mbCurrentAddress
        
        Private currentAddressIdField As System.Nullable(Of Integer)
        
        Private currentAddressIdFieldSpecified As Boolean
        
        ''' <summary>
        ''' Date of birth uses the same Nullable-plus-flag scheme as the ids. Members are declared
        ''' in ordinal alphabetical order, which is why DOB comes before DateOfNameChange: capital O
        ''' (code 79) sorts ahead of lowercase a (code 97). Element order in the XML follows
        ''' declaration order, so a new member belongs in its sorted slot.
        ''' </summary>
        Private dOBField As System.Nullable(Of Date)
        
        Private dOBFieldSpecified As Boolean
        
        Private dateOfNameChangeField As System.Nullable(Of Date)
        
        Private dateOfNameChangeFieldSpecified As Boolean
        
        Private doctorField As mbDoctor
        
        Private doctorIdField As System.Nullable(Of Integer)
        
        Private doctorIdFieldSpecified As Boolean
        
        Private employmentField As mbEmploymentDetails
        
        Private employmentIdField As System.Nullable(Of Integer)
        
        Private employmentIdFieldSpecified As Boolean
        
        ''' <summary>
        ''' String members have no Specified flag and are marked IsNullable. A Nothing name is still
        ''' sent as a nil element while an empty string is sent as an empty element, so the service
        ''' can tell the two apart.
        ''' </summary>
        Private firstnameField As String
        
        ''' <summary>
        ''' Fullname is stored as given, and nothing here builds it from Title, Firstname and
        ''' Surname, so it can disagree with them.
        ''' </summary>
        Private fullnameField As String
        
        ''' <summary>
        ''' A Boolean defaults to False, which would read as a stated non-smoker. IsSmokerSpecified
        ''' lets a caller leave the answer out instead.
        ''' </summary>
        Private isSmokerField As Boolean
        
        Private isSmokerFieldSpecified As Boolean
        
        Private landlordField As mbLandlord
        
        Private landlordIdField As System.Nullable(Of Integer)
        
        Private landlordIdFieldSpecified As Boolean
        
        ''' <summary>
        ''' Despite the _ReadOnly suffix, the property has a public setter, which XmlSerializer
        ''' needs in order to fill it when reading a response; this class never writes to it itself.
        ''' The XmlArrayItem attribute puts each int item in the namespace named there, and a
        ''' Nothing array is written as a nil wrapper element.
        ''' </summary>
        Private lastSavedPreviousAddressIds_ReadOnlyField() As Integer
        
        ''' <summary>
        ''' An enum field starts at numeric value 0, so MaritalStatusSpecified is what separates a
        ''' chosen status from the default. The same holds for NationalityArea, ResidentialStatus
        ''' and Sex.
        ''' </summary>
        Private maritalStatusField As mbEnum_MaritalStatus
        
        Private maritalStatusFieldSpecified As Boolean
        
        Private nationalInsuranceNumberField As String
        
        ''' <summary>
        ''' Nationality is free text while NationalityArea is an enum with its own Specified flag,
        ''' and nothing here derives one from the other.
        ''' </summary>
        Private nationalityField As String
        
        Private nationalityAreaField As mbEnum_NationalityArea
        
        Private nationalityAreaFieldSpecified As Boolean
        
        Private numberOfDependantsField As Integer
        
        Private numberOfDependantsFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Nothing array is written as a nil PreviousAddresses element, while an empty array
        ''' gives an empty wrapper with no items, so the service receives two different values.
        ''' LastSavedPreviousAddressIds_ReadOnly is a separate array that is not kept aligned with
        ''' this one.
        ''' </summary>
        Private previousAddressesField() As mbPreviousAddress
        
        ''' <summary>
        ''' The previous-name fields are independent of DateOfNameChange and of each other, so any
        ''' one can be set without the rest.
        ''' </summary>
        Private previousFirstnameField As String
        
        Private previousSurnameField As String
        
        Private previousTitleField As String
        
        Private residentialStatusField As mbEnum_ResidentialStatus
        
        Private residentialStatusFieldSpecified As Boolean
        
        Private salutationField As String
        
        Private sexField As mbEnum_Sex
        
        Private sexFieldSpecified As Boolean
        
        Private surnameField As String
        
        Private titleField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Accountant() As mbAccountant
            Get
                Return Me.accountantField
            End Get
            Set
                Me.accountantField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountantId() As System.Nullable(Of Integer)
            Get
                Return Me.accountantIdField
            End Get
            Set
                ' Assigning the id leaves AccountantIdSpecified untouched. Unless that flag is
                ' also set to True, the new id is dropped when the object is serialized.
                Me.accountantIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AccountantIdSpecified() As Boolean
            Get
                Return Me.accountantIdFieldSpecified
            End Get
            Set
                ' Setting this flag to True while AccountantId is Nothing sends an explicit nil,
                ' which the service receives differently from a missing element.
                Me.accountantIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address() As mbApplicantAddress
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AddressId() As System.Nullable(Of Integer)
            Get
                Return Me.addressIdField
            End Get
            Set
                Me.addressIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AddressIdSpecified() As Boolean
            Get
                Return Me.addressIdFieldSpecified
            End Get
            Set
                Me.addressIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Affordability() As mbAffordability
            Get
                Return Me.affordabilityField
            End Get
            Set
                Me.affordabilityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AffordabilityId() As System.Nullable(Of Integer)
            Get
                Return Me.affordabilityIdField
            End Get
            Set
                Me.affordabilityIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AffordabilityIdSpecified() As Boolean
            Get
                Return Me.affordabilityIdFieldSpecified
            End Get
            Set
                Me.affordabilityIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Age() As Integer
            Get
                Return Me.ageField
            End Get
            Set
                ' There is no range check here, so a negative or implausible age is stored and
                ' sent unchanged.
                Me.ageField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AgeSpecified() As Boolean
            Get
                Return Me.ageFieldSpecified
            End Get
            Set
                ' XmlSerializer sets this to True when it reads an Age element, so code reading a
                ' response should test it before trusting a 0 in Age.
                Me.ageFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bank() As mbBank
            Get
                Return Me.bankField
            End Get
            Set
                Me.bankField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BankId() As System.Nullable(Of Integer)
            Get
                Return Me.bankIdField
            End Get
            Set
                Me.bankIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BankIdSpecified() As Boolean
            Get
                Return Me.bankIdFieldSpecified
            End Get
            Set
                Me.bankIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Contact() As mbApplicantContact
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ContactId() As System.Nullable(Of Integer)
            Get
                Return Me.contactIdField
            End Get
            Set
                Me.contactIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ContactIdSpecified() As Boolean
            Get
                Return Me.contactIdFieldSpecified
            End Get
            Set
                Me.contactIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CreditHistory() As mbCreditHistory
            Get
                Return Me.creditHistoryField
            End Get
            Set
                Me.creditHistoryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CreditHistoryId() As System.Nullable(Of Integer)
            Get
                Return Me.creditHistoryIdField
            End Get
            Set
                Me.creditHistoryIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreditHistoryIdSpecified() As Boolean
            Get
                Return Me.creditHistoryIdFieldSpecified
            End Get
            Set
                Me.creditHistoryIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CurrentAddress() As mbCurrentAddress
            Get
                Return Me.currentAddressField
            End Get
            Set
                Me.currentAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CurrentAddressId() As System.Nullable(Of Integer)
            Get
                Return Me.currentAddressIdField
            End Get
            Set
                Me.currentAddressIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CurrentAddressIdSpecified() As Boolean
            Get
                Return Me.currentAddressIdFieldSpecified
            End Get
            Set
                Me.currentAddressIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DOB() As System.Nullable(Of Date)
            Get
                Return Me.dOBField
            End Get
            Set
                Me.dOBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DOBSpecified() As Boolean
            Get
                Return Me.dOBFieldSpecified
            End Get
            Set
                Me.dOBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateOfNameChange() As System.Nullable(Of Date)
            Get
                Return Me.dateOfNameChangeField
            End Get
            Set
                Me.dateOfNameChangeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateOfNameChangeSpecified() As Boolean
            Get
                Return Me.dateOfNameChangeFieldSpecified
            End Get
            Set
                Me.dateOfNameChangeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Doctor() As mbDoctor
            Get
                Return Me.doctorField
            End Get
            Set
                Me.doctorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DoctorId() As System.Nullable(Of Integer)
            Get
                Return Me.doctorIdField
            End Get
            Set
                Me.doctorIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DoctorIdSpecified() As Boolean
            Get
                Return Me.doctorIdFieldSpecified
            End Get
            Set
                Me.doctorIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Employment() As mbEmploymentDetails
            Get
                Return Me.employmentField
            End Get
            Set
                Me.employmentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EmploymentId() As System.Nullable(Of Integer)
            Get
                Return Me.employmentIdField
            End Get
            Set
                Me.employmentIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmploymentIdSpecified() As Boolean
            Get
                Return Me.employmentIdFieldSpecified
            End Get
            Set
                Me.employmentIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Firstname() As String
            Get
                Return Me.firstnameField
            End Get
            Set
                Me.firstnameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Fullname() As String
            Get
                Return Me.fullnameField
            End Get
            Set
                Me.fullnameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsSmoker() As Boolean
            Get
                Return Me.isSmokerField
            End Get
            Set
                ' Setting IsSmoker to True alone is not enough: IsSmokerSpecified must also be
                ' True, or the element is not written and the service receives no smoking status.
                Me.isSmokerField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsSmokerSpecified() As Boolean
            Get
                Return Me.isSmokerFieldSpecified
            End Get
            Set
                Me.isSmokerFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Landlord() As mbLandlord
            Get
                Return Me.landlordField
            End Get
            Set
                Me.landlordField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LandlordId() As System.Nullable(Of Integer)
            Get
                Return Me.landlordIdField
            End Get
            Set
                Me.landlordIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LandlordIdSpecified() As Boolean
            Get
                Return Me.landlordIdFieldSpecified
            End Get
            Set
                Me.landlordIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)>  _
        Public Property LastSavedPreviousAddressIds_ReadOnly() As Integer()
            Get
                ' Returns the stored array itself, so changing its items through the returned
                ' reference alters this applicant's data.
                Return Me.lastSavedPreviousAddressIds_ReadOnlyField
            End Get
            Set
                Me.lastSavedPreviousAddressIds_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MaritalStatus() As mbEnum_MaritalStatus
            Get
                Return Me.maritalStatusField
            End Get
            Set
                Me.maritalStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MaritalStatusSpecified() As Boolean
            Get
                Return Me.maritalStatusFieldSpecified
            End Get
            Set
                Me.maritalStatusFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NationalInsuranceNumber() As String
            Get
                Return Me.nationalInsuranceNumberField
            End Get
            Set
                Me.nationalInsuranceNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Nationality() As String
            Get
                Return Me.nationalityField
            End Get
            Set
                Me.nationalityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NationalityArea() As mbEnum_NationalityArea
            Get
                Return Me.nationalityAreaField
            End Get
            Set
                Me.nationalityAreaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NationalityAreaSpecified() As Boolean
            Get
                Return Me.nationalityAreaFieldSpecified
            End Get
            Set
                Me.nationalityAreaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumberOfDependants() As Integer
            Get
                Return Me.numberOfDependantsField
            End Get
            Set
                ' Any Integer is accepted, negatives included, and the count is not derived from
                ' other members.
                Me.numberOfDependantsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfDependantsSpecified() As Boolean
            Get
                Return Me.numberOfDependantsFieldSpecified
            End Get
            Set
                ' When False, NumberOfDependants is left out of the XML even if it holds a nonzero
                ' count such as 2.
                Me.numberOfDependantsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property PreviousAddresses() As mbPreviousAddress()
            Get
                Return Me.previousAddressesField
            End Get
            Set
                ' Replaces the whole array reference; the earlier array is not merged with the new
                ' one.
                Me.previousAddressesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PreviousFirstname() As String
            Get
                Return Me.previousFirstnameField
            End Get
            Set
                Me.previousFirstnameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PreviousSurname() As String
            Get
                Return Me.previousSurnameField
            End Get
            Set
                Me.previousSurnameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PreviousTitle() As String
            Get
                Return Me.previousTitleField
            End Get
            Set
                Me.previousTitleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidentialStatus() As mbEnum_ResidentialStatus
            Get
                Return Me.residentialStatusField
            End Get
            Set
                Me.residentialStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ResidentialStatusSpecified() As Boolean
            Get
                Return Me.residentialStatusFieldSpecified
            End Get
            Set
                Me.residentialStatusFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Salutation() As String
            Get
                Return Me.salutationField
            End Get
            Set
                Me.salutationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Sex() As mbEnum_Sex
            Get
                Return Me.sexField
            End Get
            Set
                Me.sexField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SexSpecified() As Boolean
            Get
                Return Me.sexFieldSpecified
            End Get
            Set
                ' Sex is sent only when this is True. After a response is read, True means the
                ' element was present, and False means Sex still holds its default 0.
                Me.sexFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Surname() As String
            Get
                Return Me.surnameField
            End Get
            Set
                Me.surnameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                ' Title is independent of PreviousTitle and Salutation, and no member here derives
                ' one from another.
                Me.titleField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
    Public Class mbClientObject
        Inherits mbDataEntity
        
        ''' <summary>
        ''' Client record that groups the applicants with the estate agent, filter, intermediary,
        ''' solicitor, property details and products, together with ownership and audit values and
        ''' income and spending totals. It follows the same conventions as mbApplicant: Specified
        ''' flags for value types, IsNullable for reference and Nullable members, and members in
        ''' ordinal sorted order. Applicants are held inline as full mbApplicant objects, so
        ''' serializing a client serializes every applicant and every record each one refers to.
        ''' </summary>
        Private applicantsField() As mbApplicant
        
        ''' <summary>
        ''' ClientType is an enum with no nullable form, and it is not sent unless
        ''' ClientTypeSpecified is True.
        ''' </summary>
        Private clientTypeField As mbEnum_ClientType
        
        Private clientTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Created_Readonly combines a Nullable date, IsNullable and a Specified flag, like the
        ''' applicant ids. Its public setter exists so XmlSerializer can fill it, and nothing here
        ''' stops a caller from changing it.
        ''' </summary>
        Private created_ReadonlyField As System.Nullable(Of Date)
        
        Private created_ReadonlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' The ids paired with EstateAgent, Filter, Intermediary, PropertyDetails and Solicitor
        ''' carry a _ReadOnly suffix. They are still separate settable fields and are not updated
        ''' when the related object is replaced.
        ''' </summary>
        Private estateAgentField As mbEstateAgent
        
        Private estateAgentId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private estateAgentId_ReadOnlyFieldSpecified As Boolean
        
        Private filterField As mbFilter
        
        Private filterId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private filterId_ReadOnlyFieldSpecified As Boolean
        
        Private intermediaryField As mbIntermediary
        
        Private intermediaryId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private intermediaryId_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' LastModifiedBy is an Integer with a Specified flag while LastModifiedByName is a string.
        ''' The two are stored separately, and nothing here keeps the name in line with the number;
        ''' OwnedBy and OwnedByName follow the same split.
        ''' </summary>
        Private lastModifiedByField As Integer
        
        Private lastModifiedByFieldSpecified As Boolean
        
        Private lastModifiedByNameField As String
        
        Private lastModified_ReadonlyField As System.Nullable(Of Date)
        
        Private lastModified_ReadonlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' These two id arrays, one for applicants and one for products, write each int item in the
        ''' namespace named on the property. Neither is derived from Applicants or Products.
        ''' </summary>
        Private lastSavedApplicantIds_ReadOnlyField() As Integer
        
        Private lastSavedProductIds_ReadOnlyField() As Integer
        
        ''' <summary>
        ''' This count is not computed from Applicants. With two applicants in the array and this
        ''' left unset, it stays Nothing, and no element is sent unless
        ''' NumberOfApplicants_ReadOnlySpecified is True.
        ''' </summary>
        Private numberOfApplicants_ReadOnlyField As System.Nullable(Of Integer)
        
        Private numberOfApplicants_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' ObjectVersion_Readonly is a plain Integer whose default is 0, so its Specified flag
        ''' tells whether the service actually returned a version.
        ''' </summary>
        Private objectVersion_ReadonlyField As Integer
        
        Private objectVersion_ReadonlyFieldSpecified As Boolean
        
        Private ownedByField As Integer
        
        Private ownedByFieldSpecified As Boolean
        
        Private ownedByNameField As String
        
        ''' <summary>
        ''' PrimaryApplicantId is not checked against the entries in Applicants, so any value, or
        ''' Nothing, can be stored.
        ''' </summary>
        Private primaryApplicantIdField As System.Nullable(Of Integer)
        
        Private primaryApplicantIdFieldSpecified As Boolean
        
        ''' <summary>
        ''' Products has no companion id field or Specified flag. Because of IsNullable, a Nothing
        ''' value is sent as a nil element.
        ''' </summary>
        Private productsField As mbClientProducts
        
        Private propertyDetailsField As mbPropertyDetails
        
        Private propertyDetailsId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private propertyDetailsId_ReadOnlyFieldSpecified As Boolean
        
        Private referenceField As String
        
        Private solicitorField As mbSolicitor
        
        Private solicitorId_ReadOnlyField As System.Nullable(Of Integer)
        
        Private solicitorId_ReadOnlyFieldSpecified As Boolean
        
        ''' <summary>
        ''' The two totals hold whole numbers only, and neither is summed from the applicants here.
        ''' Each is sent only when its Specified flag is True.
        ''' </summary>
        Private totalMonthlyExpenditure_ReadOnlyField As Integer
        
        Private totalMonthlyExpenditure_ReadOnlyFieldSpecified As Boolean
        
        Private totalNetMonthlyIncome_ReadOnlyField As Integer
        
        Private totalNetMonthlyIncome_ReadOnlyFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Applicants() As mbApplicant()
            Get
                ' Returns the live array, so replacing an element through it changes this client's
                ' applicant list.
                Return Me.applicantsField
            End Get
            Set
                ' Setting Applicants does not update NumberOfApplicants_ReadOnly,
                ' LastSavedApplicantIds_ReadOnly or PrimaryApplicantId.
                Me.applicantsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClientType() As mbEnum_ClientType
            Get
                Return Me.clientTypeField
            End Get
            Set
                Me.clientTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClientTypeSpecified() As Boolean
            Get
                Return Me.clientTypeFieldSpecified
            End Get
            Set
                Me.clientTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Created_Readonly() As System.Nullable(Of Date)
            Get
                Return Me.created_ReadonlyField
            End Get
            Set
                Me.created_ReadonlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Created_ReadonlySpecified() As Boolean
            Get
                Return Me.created_ReadonlyFieldSpecified
            End Get
            Set
                ' If this is left False on an outgoing object, the creation date is not sent,
                ' whatever Created_Readonly holds.
                Me.created_ReadonlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EstateAgent() As mbEstateAgent
            Get
                Return Me.estateAgentField
            End Get
            Set
                Me.estateAgentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EstateAgentId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.estateAgentId_ReadOnlyField
            End Get
            Set
                Me.estateAgentId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstateAgentId_ReadOnlySpecified() As Boolean
            Get
                Return Me.estateAgentId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.estateAgentId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Filter() As mbFilter
            Get
                Return Me.filterField
            End Get
            Set
                Me.filterField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FilterId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.filterId_ReadOnlyField
            End Get
            Set
                Me.filterId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FilterId_ReadOnlySpecified() As Boolean
            Get
                Return Me.filterId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.filterId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Intermediary() As mbIntermediary
            Get
                Return Me.intermediaryField
            End Get
            Set
                Me.intermediaryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IntermediaryId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.intermediaryId_ReadOnlyField
            End Get
            Set
                Me.intermediaryId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IntermediaryId_ReadOnlySpecified() As Boolean
            Get
                Return Me.intermediaryId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.intermediaryId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastModifiedBy() As Integer
            Get
                Return Me.lastModifiedByField
            End Get
            Set
                Me.lastModifiedByField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastModifiedBySpecified() As Boolean
            Get
                Return Me.lastModifiedByFieldSpecified
            End Get
            Set
                Me.lastModifiedByFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LastModifiedByName() As String
            Get
                Return Me.lastModifiedByNameField
            End Get
            Set
                Me.lastModifiedByNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LastModified_Readonly() As System.Nullable(Of Date)
            Get
                Return Me.lastModified_ReadonlyField
            End Get
            Set
                Me.lastModified_ReadonlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastModified_ReadonlySpecified() As Boolean
            Get
                Return Me.lastModified_ReadonlyFieldSpecified
            End Get
            Set
                Me.lastModified_ReadonlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)>  _
        Public Property LastSavedApplicantIds_ReadOnly() As Integer()
            Get
                Return Me.lastSavedApplicantIds_ReadOnlyField
            End Get
            Set
                Me.lastSavedApplicantIds_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)>  _
        Public Property LastSavedProductIds_ReadOnly() As Integer()
            Get
                Return Me.lastSavedProductIds_ReadOnlyField
            End Get
            Set
                Me.lastSavedProductIds_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumberOfApplicants_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.numberOfApplicants_ReadOnlyField
            End Get
            Set
                Me.numberOfApplicants_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfApplicants_ReadOnlySpecified() As Boolean
            Get
                Return Me.numberOfApplicants_ReadOnlyFieldSpecified
            End Get
            Set
                Me.numberOfApplicants_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ObjectVersion_Readonly() As Integer
            Get
                Return Me.objectVersion_ReadonlyField
            End Get
            Set
                ' Any version number is accepted, and nothing here increments it when other
                ' members change.
                Me.objectVersion_ReadonlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ObjectVersion_ReadonlySpecified() As Boolean
            Get
                Return Me.objectVersion_ReadonlyFieldSpecified
            End Get
            Set
                Me.objectVersion_ReadonlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OwnedBy() As Integer
            Get
                Return Me.ownedByField
            End Get
            Set
                ' The setter leaves OwnedByName and OwnedBySpecified as they were.
                Me.ownedByField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OwnedBySpecified() As Boolean
            Get
                Return Me.ownedByFieldSpecified
            End Get
            Set
                Me.ownedByFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property OwnedByName() As String
            Get
                Return Me.ownedByNameField
            End Get
            Set
                Me.ownedByNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PrimaryApplicantId() As System.Nullable(Of Integer)
            Get
                Return Me.primaryApplicantIdField
            End Get
            Set
                Me.primaryApplicantIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PrimaryApplicantIdSpecified() As Boolean
            Get
                Return Me.primaryApplicantIdFieldSpecified
            End Get
            Set
                Me.primaryApplicantIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Products() As mbClientProducts
            Get
                Return Me.productsField
            End Get
            Set
                Me.productsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PropertyDetails() As mbPropertyDetails
            Get
                Return Me.propertyDetailsField
            End Get
            Set
                ' Replacing PropertyDetails leaves PropertyDetailsId_ReadOnly at its old value.
                Me.propertyDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PropertyDetailsId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.propertyDetailsId_ReadOnlyField
            End Get
            Set
                Me.propertyDetailsId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PropertyDetailsId_ReadOnlySpecified() As Boolean
            Get
                Return Me.propertyDetailsId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.propertyDetailsId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Reference() As String
            Get
                Return Me.referenceField
            End Get
            Set
                Me.referenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Solicitor() As mbSolicitor
            Get
                Return Me.solicitorField
            End Get
            Set
                Me.solicitorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SolicitorId_ReadOnly() As System.Nullable(Of Integer)
            Get
                Return Me.solicitorId_ReadOnlyField
            End Get
            Set
                Me.solicitorId_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SolicitorId_ReadOnlySpecified() As Boolean
            Get
                Return Me.solicitorId_ReadOnlyFieldSpecified
            End Get
            Set
                Me.solicitorId_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalMonthlyExpenditure_ReadOnly() As Integer
            Get
                Return Me.totalMonthlyExpenditure_ReadOnlyField
            End Get
            Set
                Me.totalMonthlyExpenditure_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalMonthlyExpenditure_ReadOnlySpecified() As Boolean
            Get
                Return Me.totalMonthlyExpenditure_ReadOnlyFieldSpecified
            End Get
            Set
                Me.totalMonthlyExpenditure_ReadOnlyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalNetMonthlyIncome_ReadOnly() As Integer
            Get
                Return Me.totalNetMonthlyIncome_ReadOnlyField
            End Get
            Set
                Me.totalNetMonthlyIncome_ReadOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalNetMonthlyIncome_ReadOnlySpecified() As Boolean
            Get
                Return Me.totalNetMonthlyIncome_ReadOnlyFieldSpecified
            End Get
            Set
                Me.totalNetMonthlyIncome_ReadOnlyFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class StartSessionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Positional results of the StartSession call, read by the properties below. Index 0 holds
        ''' the mbPublicSession, 1 the mbClientObject, 2 the mbPublicStatus and 3 a Boolean. If the
        ''' array were filled in a different order, each property would cast the wrong item.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores the exception, the cancelled flag and the caller's state
            ' object, and exposes them as Error, Cancelled and UserState.
            MyBase.New(exception, cancelled, userState)
            ' The array reference is kept as passed, so the properties read whatever it holds when
            ' they are called.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Session() As mbPublicSession
            Get
                ' Throws before any result is read: a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled. Results
                ' are therefore never returned from a failed call.
                Me.RaiseExceptionIfNecessary
                ' CType to a class type raises InvalidCastException if the item at index 0 is some
                ' other type, and a Nothing item yields Nothing.
                Return CType(Me.results(0),mbPublicSession)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property Client() As mbClientObject
            Get
                Me.RaiseExceptionIfNecessary
                ' The client comes back in slot 1 beside the session, so a caller gets both from
                ' the one completed call.
                Return CType(Me.results(1),mbClientObject)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property StartSessionResult() As mbPublicStatus
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2 holds the status reported for the call, typed as mbPublicStatus.
                Return CType(Me.results(2),mbPublicStatus)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property StartSessionResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3 is unboxed to Boolean. As with the other properties, the check above
                ' throws first on failure or cancellation, so a value read here always comes from
                ' a completed call.
                Return CType(Me.results(3),Boolean)
            End Get
        End Property
    End Class
End Namespace
