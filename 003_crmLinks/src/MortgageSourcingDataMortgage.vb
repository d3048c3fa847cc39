''' Represents the sourcing info from the Loan Guardian "external data" A.1 XSD. Currently only handles Applicant, Mortgage, Control and Lender.

<Serializable()> _
Public Class MortgageSourcingDataMortgage

    ''' <summary>
    ''' Free-text string with no Specified flag; the serializer leaves the element out while this is
    ''' Nothing.
    ''' </summary>
    Private applicantTypeField As String

    ''' <summary>
    ''' SByte holds -128 to 127, so a count outside that range cannot be stored or read from XML
    ''' without an overflow error.
    ''' </summary>
    Private numberOfApplicantsField As SByte

    ''' <summary>
    ''' Backs NumberOfApplicantsSpecified: when False the serializer omits the NumberOfApplicants
    ''' element, and it is set True when the element is read, which is how an absent count is told
    ''' apart from 0.
    ''' </summary>
    Private numberOfApplicantsFieldSpecified As Boolean

    ''' <summary>
    ''' Meaningful only while purchasePriceFieldSpecified is True; otherwise the getter still
    ''' returns 0 and nothing is written.
    ''' </summary>
    Private purchasePriceField As Decimal

    Private purchasePriceFieldSpecified As Boolean

    ''' <summary>
    ''' Integer, so only whole amounts up to 2,147,483,647 fit, and a value with a fractional part
    ''' in the XML will not deserialize.
    ''' </summary>
    Private loanAmountRequiredField As Integer

    ''' <summary>
    ''' Set this True along with the amount, or the amount is not sent.
    ''' </summary>
    Private loanAmountRequiredFieldSpecified As Boolean

    ''' <summary>
    ''' Uses SByte like the applicant count, so terms above 127 do not fit.
    ''' </summary>
    Private termRequiredField As SByte

    Private termRequiredFieldSpecified As Boolean

    ''' <summary>
    ''' This and the next two strings are emitted whenever they are not Nothing, and an empty string
    ''' still produces an empty element.
    ''' </summary>
    Private loanPurposeField As String

    Private depositSourceField As String

    Private repaymentMethodField As String

    ''' <summary>
    ''' Serialized only when loanToValueRequiredFieldSpecified is True; reading it without that
    ''' check cannot tell a missing ratio from 0.
    ''' </summary>
    Private loanToValueRequiredField As Decimal

    Private loanToValueRequiredFieldSpecified As Boolean

    '''<remarks/>
    Public Property ApplicantType() As String
        Get
            Return Me.applicantTypeField
        End Get
        Set(ByVal value As String)
            Me.applicantTypeField = value
        End Set
    End Property

    '''<remarks/>
    <System.CLSCompliant(False)> _
    Public Property NumberOfApplicants() As SByte
        Get
            Return Me.numberOfApplicantsField
        End Get
        Set(ByVal value As SByte)
            ' Does not set NumberOfApplicantsSpecified, so a value assigned here alone is not
            ' serialized.
            Me.numberOfApplicantsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NumberOfApplicantsSpecified() As Boolean
        Get
            Return Me.numberOfApplicantsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.numberOfApplicantsFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property PurchasePrice() As Decimal
        Get
            Return Me.purchasePriceField
        End Get
        Set(ByVal value As Decimal)
            Me.purchasePriceField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PurchasePriceSpecified() As Boolean
        Get
            Return Me.purchasePriceFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.purchasePriceFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property LoanAmountRequired() As Integer
        Get
            Return Me.loanAmountRequiredField
        End Get
        Set(ByVal value As Integer)
            Me.loanAmountRequiredField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property LoanAmountRequiredSpecified() As Boolean
        Get
            Return Me.loanAmountRequiredFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.loanAmountRequiredFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.CLSCompliant(False)> _
    Public Property TermRequired() As SByte
        Get
            Return Me.termRequiredField
        End Get
        Set(ByVal value As SByte)
            ' Only stores the value; TermRequiredSpecified must also be set True or the term is
            ' left out of the XML.
            Me.termRequiredField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TermRequiredSpecified() As Boolean
        Get
            Return Me.termRequiredFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.termRequiredFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property LoanPurpose() As String
        Get
            Return Me.loanPurposeField
        End Get
        Set(ByVal value As String)
            Me.loanPurposeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DepositSource() As String
        Get
            Return Me.depositSourceField
        End Get
        Set(ByVal value As String)
            Me.depositSourceField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RepaymentMethod() As String
        Get
            Return Me.repaymentMethodField
        End Get
        Set(ByVal value As String)
            Me.repaymentMethodField = value
        End Set
    End Property

    '''<remarks/>
    Public Property LoanToValueRequired() As Decimal
        Get
            Return Me.loanToValueRequiredField
        End Get
        Set(ByVal value As Decimal)
            Me.loanToValueRequiredField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property LoanToValueRequiredSpecified() As Boolean
        Get
            Return Me.loanToValueRequiredFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.loanToValueRequiredFieldSpecified = value
        End Set
    End Property
End Class
