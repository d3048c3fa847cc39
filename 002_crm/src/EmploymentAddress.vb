''' <summary>
''' Takes an applicant and a four-line address with postcode, loads them into the embedded Address1
''' control, and exposes the current values through read-only properties; the ReadOnly property
''' switches editability after construction.
''' </summary>
Public Class EmploymentAddress
    Private mReadOnly As Boolean = False
    Public Sub New(ByVal Applicant As crmDBA.Applicant, ByVal pstrAddressLine1 As String, ByVal pstrAddressline2 As String, _
    ByVal pstrAddressLine3 As String, ByVal pstrAddressLine4 As String, ByVal pstrPostcode As String)
        MyBase.New()
        InitializeComponent()
        Address1.Applicant = Applicant

        Address1.Line1.Text = pstrAddressLine1
        Address1.Line2.Text = pstrAddressline2
        Address1.Line3.Text = pstrAddressLine3
        Address1.Line4.Text = pstrAddressLine4
        Address1.PostCode = pstrPostcode
    End Sub 'New
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Each set, including one with an unchanged value, passes the stored flag to
            ' SetReadOnly along with this instance and btnCancel.
            SetReadOnly(mReadOnly, Me, btnCancel)
        End Set
    End Property 'ReadOnly

    ReadOnly Property AddressLine1() As String
        Get
            ' These getters read Address1 live, so they return whatever the user has since typed,
            ' not the constructor arguments.
            Return Address1.Line1.Text
        End Get
    End Property 'AddressLine1()

    ReadOnly Property AddressLine2() As String
        Get
            Return Address1.Line2.Text
        End Get
    End Property 'AddressLine2()

    ReadOnly Property AddressLine3() As String
        Get
            Return Address1.Line3.Text
        End Get
    End Property 'AddressLine3()

    ReadOnly Property AddressLine4() As String
        Get
            Return Address1.Line4.Text
        End Get
    End Property 'AddressLine4()

    ReadOnly Property AddressPostcode() As String
        Get
            ' The postcode goes through Address1.PostCode rather than a line's Text, matching how
            ' the constructor set it.
            Return Address1.PostCode
        End Get
    End Property 'AddressPostcode()

End Class 'EmploymentAddress
