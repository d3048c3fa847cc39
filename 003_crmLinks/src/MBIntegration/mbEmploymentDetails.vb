' Holds one applicant's employment data for XML exchange. It covers the current employer, a list
' of previous employers, category, proof, status, type and nature-of-business enums, salary and
' overtime amounts, three yearly net profit figures, and tax and VAT identifiers. Properties only
' store and return their fields, and nothing is computed or checked. Each value-type member has an
' XmlIgnore Specified flag that XmlSerializer checks before writing the element. A caller must
' therefore set both value and flag, and a reader should check the flag, because an unsent member
' reads back as its type's default.
Namespace MBIntegration
<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbEmploymentDetails
    Inherits mbDataEntity

    ''' <summary>
    ''' Nullable, so a missing date is Nothing rather than a default date. Its Specified flag still
    ''' decides whether the element appears at all.
    ''' </summary>
    Private businessEstablishmentDateField As System.Nullable(Of Date)

    Private businessEstablishmentDateFieldSpecified As Boolean

    ''' <summary>
    ''' Typed as mbCurrentEmployer, so the nested name, address, contact and start date are written
    ''' inside this one element.
    ''' </summary>
    Private currentEmployerField As mbCurrentEmployer

    ''' <summary>
    ''' Kept apart from CurrentEmployer, and nothing in this class keeps the id and the nested
    ''' object consistent with each other.
    ''' </summary>
    Private currentEmployerId_ReadOnlyField As System.Nullable(Of Integer)

    Private currentEmployerId_ReadOnlyFieldSpecified As Boolean

    Private deptWorksNumberField As String

    ''' <summary>
    ''' An enum field starts at its zero value. The paired flag is what separates that default from
    ''' a value that was actually chosen.
    ''' </summary>
    Private employmentCategoryField As mbEnum_EmploymentCategory

    Private employmentCategoryFieldSpecified As Boolean

    Private employmentProofField As mbEnum_EmploymentProof

    Private employmentProofFieldSpecified As Boolean

    Private employmentStatusField As mbEnum_EmploymentStatus

    Private employmentStatusFieldSpecified As Boolean

    Private employmentTypeField As mbEnum_EmploymentType

    Private employmentTypeFieldSpecified As Boolean

    ''' <summary>
    ''' A plain Integer rather than Nullable, so an unset amount reads 0.
    ''' GuaranteedOvertimeSpecified is the only way to tell a sent 0 from nothing sent.
    ''' </summary>
    Private guaranteedOvertimeField As Integer

    Private guaranteedOvertimeFieldSpecified As Boolean

    ''' <summary>
    ''' An array with no Specified flag. XmlArray IsNullable writes a Nothing array as a nil element
    ''' instead of omitting it.
    ''' </summary>
    Private lastSavedPreviousEmployerIds_ReadOnlyField() As Integer

    Private natureOfBusinessField As mbEnum_NatureOfBusiness

    Private natureOfBusinessFieldSpecified As Boolean

    ''' <summary>
    ''' The three yearly figures are separate fields with separate flags, so any year can be left
    ''' out on its own. For example, NetProfitYear1 = 30000 with the Year2 and Year3 flags False
    ''' writes only NetProfitYear1.
    ''' </summary>
    Private netProfitYear1Field As Integer

    Private netProfitYear1FieldSpecified As Boolean

    Private netProfitYear2Field As Integer

    Private netProfitYear2FieldSpecified As Boolean

    Private netProfitYear3Field As Integer

    Private netProfitYear3FieldSpecified As Boolean

    Private occupationField As String

    ''' <summary>
    ''' XmlArray IsNullable writes a Nothing array as a nil element, while an empty array gives an
    ''' empty wrapper element with no items.
    ''' </summary>
    Private previousEmployersField() As mbPreviousEmployer

    ''' <summary>
    ''' Boolean defaults to False, so ProfessionalSpecified is what separates an explicit False from
    ''' no answer.
    ''' </summary>
    Private professionalField As Boolean

    Private professionalFieldSpecified As Boolean

    Private regularOvertimeField As Integer

    Private regularOvertimeFieldSpecified As Boolean

    Private salaryField As Integer

    Private salaryFieldSpecified As Boolean

    Private taxOfficeField As String

    Private taxOfficeRefField As String

    Private vATNumberField As String

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property BusinessEstablishmentDate() As System.Nullable(Of Date)
        Get
            Return Me.businessEstablishmentDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.businessEstablishmentDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BusinessEstablishmentDateSpecified() As Boolean
        Get
            Return Me.businessEstablishmentDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.businessEstablishmentDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CurrentEmployer() As mbCurrentEmployer
        Get
            Return Me.currentEmployerField
        End Get
        Set(ByVal value As mbCurrentEmployer)
            Me.currentEmployerField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CurrentEmployerId_ReadOnly() As System.Nullable(Of Integer)
        Get
            Return Me.currentEmployerId_ReadOnlyField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.currentEmployerId_ReadOnlyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CurrentEmployerId_ReadOnlySpecified() As Boolean
        Get
            Return Me.currentEmployerId_ReadOnlyFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.currentEmployerId_ReadOnlyFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property DeptWorksNumber() As String
        Get
            Return Me.deptWorksNumberField
        End Get
        Set(ByVal value As String)
            Me.deptWorksNumberField = value
        End Set
    End Property

    ''' <summary>
    ''' Enum properties have no IsNullable and are not Nullable, so they have no nil form. The
    ''' element is either written with the enum member's name or left out by its flag.
    ''' </summary>
    Public Property EmploymentCategory() As mbEnum_EmploymentCategory
        Get
            Return Me.employmentCategoryField
        End Get
        Set(ByVal value As mbEnum_EmploymentCategory)
            Me.employmentCategoryField = value
        End Set
    End Property

    ''' <summary>
    ''' Set this True after assigning EmploymentCategory, or the value is not written. When reading,
    ''' it becomes True only if the element was present.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EmploymentCategorySpecified() As Boolean
        Get
            Return Me.employmentCategoryFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.employmentCategoryFieldSpecified = value
        End Set
    End Property

    Public Property EmploymentProof() As mbEnum_EmploymentProof
        Get
            Return Me.employmentProofField
        End Get
        Set(ByVal value As mbEnum_EmploymentProof)
            Me.employmentProofField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EmploymentProofSpecified() As Boolean
        Get
            Return Me.employmentProofFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.employmentProofFieldSpecified = value
        End Set
    End Property

    Public Property EmploymentStatus() As mbEnum_EmploymentStatus
        Get
            Return Me.employmentStatusField
        End Get
        Set(ByVal value As mbEnum_EmploymentStatus)
            Me.employmentStatusField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EmploymentStatusSpecified() As Boolean
        Get
            Return Me.employmentStatusFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.employmentStatusFieldSpecified = value
        End Set
    End Property

    Public Property EmploymentType() As mbEnum_EmploymentType
        Get
            Return Me.employmentTypeField
        End Get
        Set(ByVal value As mbEnum_EmploymentType)
            Me.employmentTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EmploymentTypeSpecified() As Boolean
        Get
            Return Me.employmentTypeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.employmentTypeFieldSpecified = value
        End Set
    End Property

    Public Property GuaranteedOvertime() As Integer
        Get
            Return Me.guaranteedOvertimeField
        End Get
        Set(ByVal value As Integer)
            Me.guaranteedOvertimeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property GuaranteedOvertimeSpecified() As Boolean
        Get
            Return Me.guaranteedOvertimeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.guaranteedOvertimeFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Item elements take the namespace given on XmlArrayItem rather than this type's namespace.
    ''' IsNullable False there means each item is written as a plain int element, never as nil.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=False), _
     System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> _
    Public Property LastSavedPreviousEmployerIds_ReadOnly() As Integer()
        Get
            Return Me.lastSavedPreviousEmployerIds_ReadOnlyField
        End Get
        Set(ByVal value() As Integer)
            Me.lastSavedPreviousEmployerIds_ReadOnlyField = value
        End Set
    End Property

    Public Property NatureOfBusiness() As mbEnum_NatureOfBusiness
        Get
            Return Me.natureOfBusinessField
        End Get
        Set(ByVal value As mbEnum_NatureOfBusiness)
            Me.natureOfBusinessField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NatureOfBusinessSpecified() As Boolean
        Get
            Return Me.natureOfBusinessFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.natureOfBusinessFieldSpecified = value
        End Set
    End Property

    Public Property NetProfitYear1() As Integer
        Get
            Return Me.netProfitYear1Field
        End Get
        Set(ByVal value As Integer)
            Me.netProfitYear1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NetProfitYear1Specified() As Boolean
        Get
            Return Me.netProfitYear1FieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.netProfitYear1FieldSpecified = value
        End Set
    End Property

    Public Property NetProfitYear2() As Integer
        Get
            Return Me.netProfitYear2Field
        End Get
        Set(ByVal value As Integer)
            Me.netProfitYear2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NetProfitYear2Specified() As Boolean
        Get
            Return Me.netProfitYear2FieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.netProfitYear2FieldSpecified = value
        End Set
    End Property

    Public Property NetProfitYear3() As Integer
        Get
            Return Me.netProfitYear3Field
        End Get
        Set(ByVal value As Integer)
            Me.netProfitYear3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NetProfitYear3Specified() As Boolean
        Get
            Return Me.netProfitYear3FieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.netProfitYear3FieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Occupation() As String
        Get
            Return Me.occupationField
        End Get
        Set(ByVal value As String)
            Me.occupationField = value
        End Set
    End Property

    ''' <summary>
    ''' Each item is written as an mbPreviousEmployer element with its own dates and flags. The
    ''' setter keeps the caller's array reference, so later changes to that array are visible here.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> _
    Public Property PreviousEmployers() As mbPreviousEmployer()
        Get
            Return Me.previousEmployersField
        End Get
        Set(ByVal value() As mbPreviousEmployer)
            Me.previousEmployersField = value
        End Set
    End Property

    Public Property Professional() As Boolean
        Get
            Return Me.professionalField
        End Get
        Set(ByVal value As Boolean)
            Me.professionalField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ProfessionalSpecified() As Boolean
        Get
            Return Me.professionalFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.professionalFieldSpecified = value
        End Set
    End Property

    Public Property RegularOvertime() As Integer
        Get
            Return Me.regularOvertimeField
        End Get
        Set(ByVal value As Integer)
            Me.regularOvertimeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RegularOvertimeSpecified() As Boolean
        Get
            Return Me.regularOvertimeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.regularOvertimeFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' For example, Salary = 45000 with SalarySpecified left False sends no Salary element. A
    ''' received document without Salary leaves Salary at 0 and the flag False.
    ''' </summary>
    Public Property Salary() As Integer
        Get
            Return Me.salaryField
        End Get
        Set(ByVal value As Integer)
            Me.salaryField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SalarySpecified() As Boolean
        Get
            Return Me.salaryFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.salaryFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' TaxOffice, TaxOfficeRef and VATNumber are strings without flags. Nothing becomes a nil
    ''' element, and any text is passed through as given, with no formatting or checks.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property TaxOffice() As String
        Get
            Return Me.taxOfficeField
        End Get
        Set(ByVal value As String)
            Me.taxOfficeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property TaxOfficeRef() As String
        Get
            Return Me.taxOfficeRefField
        End Get
        Set(ByVal value As String)
            Me.taxOfficeRefField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property VATNumber() As String
        Get
            Return Me.vATNumberField
        End Get
        Set(ByVal value As String)
            Me.vATNumberField = value
        End Set
    End Property

End Class
End Namespace
