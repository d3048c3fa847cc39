''' <summary>
''' Picks a contact of one type (introducer, solicitor, lender...) from the contacts directory;
''' ContactRef stays empty when nothing is picked.
''' </summary>
Public Class ContactSelect

    Private m_ContactRef As String = ""
    Private m_ContactName As String = ""

    Public Sub New(ByVal ContactType As String)
        InitializeComponent()
        ContactSelection1.ContactType = ContactType
        Me.Text = "Select " & ContactType
    End Sub

    ''' <summary>
    ''' True picks a contact with a double click instead of opening it.
    ''' </summary>
    Public Property SelectOnly() As Boolean
        Get
            Return ContactSelection1.SelectOnly
        End Get
        Set(ByVal Value As Boolean)
            ContactSelection1.SelectOnly = Value
        End Set
    End Property

    Public ReadOnly Property ContactRef() As String
        Get
            Return m_ContactRef
        End Get
    End Property

    Public ReadOnly Property ContactName() As String
        Get
            Return m_ContactName
        End Get
    End Property

    Private Sub ContactSelection1_ContactSelected() Handles ContactSelection1.ContactSelected
        m_ContactRef = crmDBA.DataAccess.dbnonull(ContactSelection1.ContactRef)
        m_ContactName = crmDBA.DataAccess.dbnonull(ContactSelection1.ContactName)
        If SelectOnly AndAlso m_ContactRef <> "" Then Me.DialogResult = DialogResult.OK
    End Sub

End Class
