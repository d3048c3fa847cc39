Imports System.Xml.Serialization

''' <summary>
''' The root element carries no namespace. IsNullable False means no xsi:nil root is written for
''' Nothing.
''' </summary>
<XmlRoot(Namespace:="", IsNullable:=False)> _
Public Class TorratixCase
    ''' <summary>
    ''' Element names come from the field names, so renaming a field changes the XML it reads and
    ''' writes.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public MBLClientID As String

    ''' <summary>
    ''' Unqualified form puts this element in no namespace, matching the root's empty namespace, so
    ''' input that places these children in a namespace leaves the fields unread and Nothing.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public SynchronisationKey As String

    ''' <summary>
    ''' A missing element leaves the field Nothing, and a Nothing string field is left out entirely
    ''' when the object is written back.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public CaseNumber As String

    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public CustomerReference As String

    ''' <summary>
    ''' Plain text with no lookup or validation here, so any branch value read in is written out
    ''' unchanged.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ConnectionToBranchCode As String

    ''' <summary>
    ''' Numbers are kept as text, so empty or non-numeric values pass through without failing
    ''' deserialization.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public CaseValue As String

    ''' <summary>
    ''' Like CaseValue, this count is text, so a caller must parse it before doing arithmetic, and
    ''' an empty value would fail Integer.Parse.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public NumberOfTransmits As String

    ''' <summary>
    ''' Kept as an opaque string, with no version format or comparison rules applied in this class.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public FSSDLLVersion As String

    ''' <summary>
    ''' There is no wrapper element. Each entry is a HomeInOne element repeated directly under the
    ''' root.
    ''' </summary>
    <XmlElement("HomeInOne", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public HomeInOne() As TorratixCaseHomeInOne
End Class

''' <summary>
''' One block of home and cover details. When written, the elements follow the order in which the
''' fields are declared here.
''' </summary>
Public Class TorratixCaseHomeInOne

    ''' <summary>
    ''' Each code and its description are separate, independent elements, and nothing in this class
    ''' keeps the pair consistent, so a caller that changes one must set the other.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ResidencyTypeCode As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ResidencyType As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public OccupancyTypeCode As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public OccupancyType As String
    ''' <summary>
    ''' Stored as text with no range check, so a day outside any calendar range is still accepted.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public DirectDebitCollectionDay As String
    ''' <summary>
    ''' Dates are strings with no parsing, so whatever format the sender uses passes through as is,
    ''' and callers must parse them with an agreed format.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public SignUpDate As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public BuildingsInsuranceStartDate As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ContentsInsuranceStartDate As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ASUCoverAmount As String
    ''' <summary>
    ''' The two split values and the payment are independent strings, and this class does not relate
    ''' them to ASUCoverAmount.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ASUSplit1 As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ASUSplit2 As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ASUPayment As String
    ''' <summary>
    ''' Free text; the serializer escapes characters such as &lt; and &amp; on write, so comments
    ''' that contain them round-trip intact.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public MortgageAdvisorsComments As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public AreaRatingCode As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public AreaRating As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public BuildingsCoverTypeCode As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public BuildingsCoverType As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public BuildingsCoverLevelCode As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public BuildingsCoverLevel As String
    ''' <summary>
    ''' The amount comes after the code and description elements in declaration order, so moving
    ''' fields here changes where they appear in the written XML.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public BuildingsCoverAmount As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public BuildingsAgeBandCode As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public BuildingsAgeBand As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ContentsCoverTypeCode As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ContentsCoverType As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ContentsCoverLevelCode As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ContentsCoverLevel As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public ContentsCoverAmount As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public PossessionsCoverTypeCode As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public PossessionsCoverType As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public PossessionsCoverAmount As String
    ''' <summary>
    ''' Free text, handled like MortgageAdvisorsComments.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public FirstMeetingComments As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public CustomerAgeBandCode As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public CustomerAgeBand As String
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public InsurerCode As String
    ''' <summary>
    ''' Any field added after this one is written last in each HomeInOne block.
    ''' </summary>
    <XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public NoClaimsDiscount As String
End Class
