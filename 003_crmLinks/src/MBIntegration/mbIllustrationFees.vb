' Defines the XML shape of an illustration's applicant block: a holder with four address lines, a
' postcode, an IllustrationFor string and two nested applicant records, each with forename,
' surname and title. Both classes are plain property bags for XmlSerializer. XmlSerializer maps
' each public property to a child element in the namespace named in each class's XmlType
' attribute. Neither class checks or links its values. Whatever a caller assigns is written out as
' it is, and reading XML fills the fields back in the same way.
Namespace MBIntegration

    ''' <summary>
    ''' XmlType places this type and its child elements in the same namespace as
    ''' mbIllustrationApplicant, so both nest into one document. DebuggerStepThrough makes the
    ''' debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")> _
    Public Class mbIllustrationApplicants
        Inherits Object

        ''' <summary>
        ''' The four address lines are separate fields, not a collection, so each becomes its own
        ''' element, and a line left as Nothing is still written, as a nil element.
        ''' </summary>
        Private address1Field As String

        Private address2Field As String

        Private address3Field As String

        Private address4Field As String

        ''' <summary>
        ''' The two applicant slots are independent. Applicant2 left as Nothing is written as a nil
        ''' element rather than left out, so an Applicant2 element always appears in the output.
        ''' </summary>
        Private applicant1Field As mbIllustrationApplicant

        Private applicant2Field As mbIllustrationApplicant

        Private illustrationForField As String

        Private postCodeField As String

        ''' <summary>
        ''' IsNullable:=True on these properties means Nothing is written as an empty element marked
        ''' xsi:nil="true". An empty string is written as an empty element without that mark, so a
        ''' reader can tell the two apart.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set(ByVal value As String)
                Me.address1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set(ByVal value As String)
                Me.address2Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Address3() As String
            Get
                Return Me.address3Field
            End Get
            Set(ByVal value As String)
                Me.address3Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Address4() As String
            Get
                Return Me.address4Field
            End Get
            Set(ByVal value As String)
                Me.address4Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Applicant1() As mbIllustrationApplicant
            Get
                Return Me.applicant1Field
            End Get
            Set(ByVal value As mbIllustrationApplicant)
                Me.applicant1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Applicant2() As mbIllustrationApplicant
            Get
                Return Me.applicant2Field
            End Get
            Set(ByVal value As mbIllustrationApplicant)
                Me.applicant2Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property IllustrationFor() As String
            Get
                Return Me.illustrationForField
            End Get
            Set(ByVal value As String)
                Me.illustrationForField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property PostCode() As String
            Get
                Return Me.postCodeField
            End Get
            Set(ByVal value As String)
                Me.postCodeField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Nested record used by Applicant1 and Applicant2. Its three strings follow the same nil rule,
    ''' so a person with no title still produces a Title element.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class mbIllustrationApplicant
        Inherits Object

        Private forenameField As String

        Private surnameField As String

        Private titleField As String

        ''' <summary>
        ''' XmlSerializer writes elements in declaration order, so Forename, Surname and Title come
        ''' out in that order, and moving a property changes the element order in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Forename() As String
            Get
                Return Me.forenameField
            End Get
            Set(ByVal value As String)
                Me.forenameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Surname() As String
            Get
                Return Me.surnameField
            End Get
            Set(ByVal value As String)
                Me.surnameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set(ByVal value As String)
                Me.titleField = value
            End Set
        End Property

    End Class
End Namespace
