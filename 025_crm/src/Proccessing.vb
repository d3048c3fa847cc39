' Shows an advisor's name, phone numbers and email on a form. Setting AdvisorRef looks up the user
' and fills the labels. Clicking the email passes it and ProductID to Main.SendMail. On load, the
' Admin1 and Admin2 controls are disabled when the first client row already holds those
' references.
Imports crmDBA
Public Class Proccessing

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public m_productID As String

    Public Property ProductID() As String
        Get
            Return m_productID
        End Get
        Set(ByVal Value As String)
            m_productID = Value
        End Set
    End Property
    Private _AdvisorUserRef As String
    Public Property AdvisorRef() As String
        Get

            Return _AdvisorUserRef
        End Get
        Set(ByVal Value As String)
            ' Exits silently when there is no user context or the value is Nothing, so the stored
            ' reference and the labels keep their previous values.
            If GlobalApp.User Is Nothing Or Value Is Nothing Then Exit Property
            _AdvisorUserRef = Value
            Dim User As UserData.UsersRow
            User = GlobalApp.User.GetUser(Value)
            ' If the lookup finds no user, the new reference is still stored but the labels keep
            ' their old text.
            If Not User Is Nothing Then
                lblAdvisor.Text = User.Firstname & " " & User.Surname
                lblContact.Text = User.Work_Tel & ", " & User.Mobile_Tel
                lblEmail.Text = User.Email
            End If
            ' This caption change runs whether or not the user was found.
            If GlobalApp.User.UserSettings.GetCDversion() = CDversion._Drariro Then Label2.Text = "CSA"
        End Set
    End Property

    Private Sub lblEmail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblEmail.LinkClicked
        Main.SendMail(lblEmail.Text, m_productID)
    End Sub

    Private Sub Proccessing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If GlobalApp.ClientData Is Nothing Then Exit Sub
        If GlobalApp.ClientData.DB.Client.Item(0) Is Nothing Then Exit Sub
        ' Each admin slot is disabled on its own when the matching reference on the first client
        ' row is non-empty.
        If GlobalApp.ClientData.DB.Client.Item(0).Admin1Ref.Length > 0 Then
            Label1.Enabled = False
            Admin1.Enabled = False
        End If
        If GlobalApp.ClientData.DB.Client(0).Admin2Ref.Length > 0 Then
            Label2.Enabled = False
            Admin2.Enabled = False
        End If
    End Sub
End Class
