' Models a document exchanged as XML through three classes. mbDocumentContainer holds the
' document's metadata and an MBDocumentClientInfo for its client. It can carry bytes inline in
' FileData, as a FileList of mbFile entries, or both. XmlSerializer writes every public property
' as an element. Each date, number, enum or Boolean is paired with a ...Specified flag that the
' serializer checks before writing and sets after reading. Enum values use the module's
' mbDocumentStatus, mbDocumentType, mbFileEncoding and mbFileType and are written by member name.
Namespace MBIntegration

''' <summary>
''' The root of the document payload. It holds references only, so a Client or FileList assigned
''' here stays the caller's object, and later changes to it appear when the container is serialized.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Document")>  _
Public Class mbDocumentContainer
    Inherits Object

    ''' <summary>
    ''' A Nothing Client is written as a nil element. A non-null Client is nested with its own
    ''' elements in declaration order.
    ''' </summary>
    Private clientField As MBDocumentClientInfo

    Private createdField As Date

    Private createdFieldSpecified As Boolean

    Private descriptionField As String

    Private documentIDField As Long

    Private documentIDFieldSpecified As Boolean

    ''' <summary>
    ''' DocumentStatus and DocumentType default to 0, the unknown member of each enum. With the flag
    ''' False the element is omitted, and reading a message without it leaves unknown and the flag
    ''' False.
    ''' </summary>
    Private documentStatusField As mbDocumentStatus

    Private documentStatusFieldSpecified As Boolean

    Private documentTypeField As mbDocumentType

    Private documentTypeFieldSpecified As Boolean

    Private externalDocumentRefField As String

    ''' <summary>
    ''' These bytes are sent as base64 text, four characters for every three bytes, so a 30,000-byte
    ''' file becomes 40,000 characters of XML. The container's FileData and each mbFile's FileData
    ''' are separate arrays, and nothing here links them.
    ''' </summary>
    Private fileDataField() As Byte

    ''' <summary>
    ''' A Nothing FileList produces a nil element and an empty array an empty one. Each entry
    ''' becomes an mbFile element, in array order.
    ''' </summary>
    Private fileListField() As mbFile

    Private fileLocationField As String

    Private fileNameField As String

    ''' <summary>
    ''' A Boolean value member, so it defaults to False. False reaches the wire only when
    ''' KeepCompressedSpecified is True, and otherwise the element is absent, so a receiver cannot
    ''' tell False from unset.
    ''' </summary>
    Private keepCompressedField As Boolean

    Private keepCompressedFieldSpecified As Boolean

    ''' <summary>
    ''' Created and Modified are written as xs:dateTime, with DateTimeKind deciding whether Z, an
    ''' offset or nothing is appended. Each has its own flag, so a container can send Created
    ''' without Modified.
    ''' </summary>
    Private modifiedField As Date

    Private modifiedFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Client() As MBDocumentClientInfo
        Get
            Return Me.clientField
        End Get
        Set(ByVal value As MBDocumentClientInfo)
            Me.clientField = value
        End Set
    End Property

    Public Property Created() As Date
        Get
            Return Me.createdField
        End Get
        Set(ByVal value As Date)
            Me.createdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CreatedSpecified() As Boolean
        Get
            Return Me.createdFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.createdFieldSpecified = value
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

    ''' <summary>
    ''' A Long, while mbFile.FileID is an Integer, and the two identifiers are independent.
    ''' </summary>
    Public Property DocumentID() As Long
        Get
            Return Me.documentIDField
        End Get
        Set(ByVal value As Long)
            Me.documentIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DocumentIDSpecified() As Boolean
        Get
            Return Me.documentIDFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.documentIDFieldSpecified = value
        End Set
    End Property

    Public Property DocumentStatus() As mbDocumentStatus
        Get
            Return Me.documentStatusField
        End Get
        Set(ByVal value As mbDocumentStatus)
            Me.documentStatusField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DocumentStatusSpecified() As Boolean
        Get
            Return Me.documentStatusFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.documentStatusFieldSpecified = value
        End Set
    End Property

    Public Property DocumentType() As mbDocumentType
        Get
            Return Me.documentTypeField
        End Get
        Set(ByVal value As mbDocumentType)
            Me.documentTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DocumentTypeSpecified() As Boolean
        Get
            Return Me.documentTypeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.documentTypeFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property ExternalDocumentRef() As String
        Get
            Return Me.externalDocumentRefField
        End Get
        Set(ByVal value As String)
            Me.externalDocumentRefField = value
        End Set
    End Property

    ''' <summary>
    ''' DataType base64Binary makes the serializer write the whole array as one base64 string.
    ''' Nothing yields a nil element and a zero-length array an empty element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
    Public Property FileData() As Byte()
        Get
            Return Me.fileDataField
        End Get
        Set(ByVal value As Byte())
            Me.fileDataField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
    Public Property FileList() As mbFile()
        Get
            Return Me.fileListField
        End Get
        Set(ByVal value As mbFile())
            Me.fileListField = value
        End Set
    End Property

    ''' <summary>
    ''' FileLocation and FileName are stored separately, and neither is combined with the other
    ''' here.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property FileLocation() As String
        Get
            Return Me.fileLocationField
        End Get
        Set(ByVal value As String)
            Me.fileLocationField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property FileName() As String
        Get
            Return Me.fileNameField
        End Get
        Set(ByVal value As String)
            Me.fileNameField = value
        End Set
    End Property

    Public Property KeepCompressed() As Boolean
        Get
            Return Me.keepCompressedField
        End Get
        Set(ByVal value As Boolean)
            Me.keepCompressedField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property KeepCompressedSpecified() As Boolean
        Get
            Return Me.keepCompressedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.keepCompressedFieldSpecified = value
        End Set
    End Property

    Public Property Modified() As Date
        Get
            Return Me.modifiedField
        End Get
        Set(ByVal value As Date)
            Me.modifiedField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ModifiedSpecified() As Boolean
        Get
            Return Me.modifiedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.modifiedFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' One file within a document. Its content is in FileData, its identity in FileID, and FileName and
''' FilePath are strings. The FileEncoding and FileType enums describe the content.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Document")>  _
Public Class mbFile
    Inherits Object

    Private createdField As Date

    Private createdFieldSpecified As Boolean

    Private fileDataField() As Byte

    Private fileDescriptionField As String

    ''' <summary>
    ''' Defaults to unknown (0). binary and the text encodings are distinct members, and the value
    ''' travels only when FileEncodingSpecified is True.
    ''' </summary>
    Private fileEncodingField As mbFileEncoding

    Private fileEncodingFieldSpecified As Boolean

    Private fileIDField As Integer

    Private fileIDFieldSpecified As Boolean

    Private fileNameField As String

    Private filePathField As String

    ''' <summary>
    ''' Stored as assigned, not computed from FileData. A 2,048-byte array sent with FileSize left
    ''' at 1,024 goes out with both numbers unchanged.
    ''' </summary>
    Private fileSizeField As Long

    Private fileSizeFieldSpecified As Boolean

    Private fileTypeField As mbFileType

    Private fileTypeFieldSpecified As Boolean

    Private modifiedField As Date

    Private modifiedFieldSpecified As Boolean

    ''' <summary>
    ''' A False value here can be told from unset only when ViewFileSpecified is True.
    ''' </summary>
    Private viewFileField As Boolean

    Private viewFileFieldSpecified As Boolean

    Public Property Created() As Date
        Get
            Return Me.createdField
        End Get
        Set(ByVal value As Date)
            Me.createdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CreatedSpecified() As Boolean
        Get
            Return Me.createdFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.createdFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Encoded the same base64 way as the container's FileData. A payload carrying both sends each
    ''' array in full, so its size grows with their sum.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
    Public Property FileData() As Byte()
        Get
            Return Me.fileDataField
        End Get
        Set(ByVal value As Byte())
            Me.fileDataField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property FileDescription() As String
        Get
            Return Me.fileDescriptionField
        End Get
        Set(ByVal value As String)
            Me.fileDescriptionField = value
        End Set
    End Property

    Public Property FileEncoding() As mbFileEncoding
        Get
            Return Me.fileEncodingField
        End Get
        Set(ByVal value As mbFileEncoding)
            Me.fileEncodingField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FileEncodingSpecified() As Boolean
        Get
            Return Me.fileEncodingFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fileEncodingFieldSpecified = value
        End Set
    End Property

    Public Property FileID() As Integer
        Get
            Return Me.fileIDField
        End Get
        Set(ByVal value As Integer)
            Me.fileIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FileIDSpecified() As Boolean
        Get
            Return Me.fileIDFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fileIDFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property FileName() As String
        Get
            Return Me.fileNameField
        End Get
        Set(ByVal value As String)
            Me.fileNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property FilePath() As String
        Get
            Return Me.filePathField
        End Get
        Set(ByVal value As String)
            Me.filePathField = value
        End Set
    End Property

    Public Property FileSize() As Long
        Get
            Return Me.fileSizeField
        End Get
        Set(ByVal value As Long)
            Me.fileSizeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FileSizeSpecified() As Boolean
        Get
            Return Me.fileSizeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fileSizeFieldSpecified = value
        End Set
    End Property

    Public Property FileType() As mbFileType
        Get
            Return Me.fileTypeField
        End Get
        Set(ByVal value As mbFileType)
            Me.fileTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FileTypeSpecified() As Boolean
        Get
            Return Me.fileTypeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fileTypeFieldSpecified = value
        End Set
    End Property

    Public Property Modified() As Date
        Get
            Return Me.modifiedField
        End Get
        Set(ByVal value As Date)
            Me.modifiedField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ModifiedSpecified() As Boolean
        Get
            Return Me.modifiedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.modifiedFieldSpecified = value
        End Set
    End Property

    Public Property ViewFile() As Boolean
        Get
            Return Me.viewFileField
        End Get
        Set(ByVal value As Boolean)
            Me.viewFileField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ViewFileSpecified() As Boolean
        Get
            Return Me.viewFileFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.viewFileFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Client details nested in the container: a numeric Clientid with its flag and five nullable
''' strings.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Document")>  _
Public Class MBDocumentClientInfo
    Inherits Object

    ''' <summary>
    ''' A Long here, but an Integer in mbAuditItem.ClientID, so values above 2,147,483,647 fit only
    ''' in this one.
    ''' </summary>
    Private clientidField As Long

    Private clientidFieldSpecified As Boolean

    Private consultantField As String

    Private emailAddressField As String

    Private externalClientRefField As String

    ''' <summary>
    ''' FirstApplicantName and SecondApplicantName are independent, and a SecondApplicantName left
    ''' as Nothing is written as a nil element.
    ''' </summary>
    Private firstApplicantNameField As String

    Private secondApplicantNameField As String

    Public Property Clientid() As Long
        Get
            Return Me.clientidField
        End Get
        Set(ByVal value As Long)
            Me.clientidField = value
        End Set
    End Property

    ''' <summary>
    ''' When False, the Clientid element is left out even if Clientid holds a nonzero value.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClientidSpecified() As Boolean
        Get
            Return Me.clientidFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.clientidFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Consultant() As String
        Get
            Return Me.consultantField
        End Get
        Set(ByVal value As String)
            Me.consultantField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property EmailAddress() As String
        Get
            Return Me.emailAddressField
        End Get
        Set(ByVal value As String)
            Me.emailAddressField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property ExternalClientRef() As String
        Get
            Return Me.externalClientRefField
        End Get
        Set(ByVal value As String)
            Me.externalClientRefField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property FirstApplicantName() As String
        Get
            Return Me.firstApplicantNameField
        End Get
        Set(ByVal value As String)
            Me.firstApplicantNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property SecondApplicantName() As String
        Get
            Return Me.secondApplicantNameField
        End Get
        Set(ByVal value As String)
            Me.secondApplicantNameField = value
        End Set
    End Property
End Class
End Namespace
