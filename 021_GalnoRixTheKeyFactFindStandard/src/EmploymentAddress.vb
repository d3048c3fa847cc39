' Shows an applicant's employment address in an embedded address control, prefilled from the
' constructor's four lines and postcode, and exposes the current values through read-only
' properties so callers can read back what was edited.
Imports crmDBA
Public Class EmploymentAddress

    Public Sub New(ByVal Applicant As Applicant, ByVal pstrAddressLine1 As String, ByVal pstrAddressline2 As String, ByVal pstrAddressLine3 As String, ByVal pstrAddressLine4 As String, ByVal pstrPostcode As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        ' The control gets the applicant first, then its four text lines are filled directly while
        ' the postcode goes through the control's PostCode property.
        Address1.Applicant = Applicant
        Address1.Line1.Text = pstrAddressLine1
        Address1.Line2.Text = pstrAddressline2
        Address1.Line3.Text = pstrAddressLine3
        Address1.Line4.Text = pstrAddressLine4
        Address1.PostCode = pstrPostcode
    End Sub

    Private mReadOnly As Boolean = False
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' The setter both stores the flag and applies it to this form through
            ' crm.ScreenUtils.SetReadOnly, with btnCancel passed alongside, while the getter only
            ' returns the stored flag.
            crm.ScreenUtils.SetReadOnly(mReadOnly, Me, btnCancel)
        End Set
    End Property
    ''' <summary>
    ''' Each getter reads the control's live text, so results reflect edits made on the form rather
    ''' than the constructor arguments.
    ''' </summary>
    Public ReadOnly Property AddressLine1() As String
        Get
            Return Address1.Line1.Text
        End Get
    End Property
    Public ReadOnly Property AddressLine2() As String
        Get
            Return Address1.Line2.Text
        End Get
    End Property
    Public ReadOnly Property AddressLine3() As String
        Get
            Return Address1.Line3.Text
        End Get
    End Property
    Public ReadOnly Property AddressLine4() As String
        Get
            Return Address1.Line4.Text
        End Get
    End Property
    Public ReadOnly Property AddressPostcode() As String
        Get
            Return Address1.PostCode
        End Get
    End Property
End Class
