Imports crmDBA

''' <summary>
''' The administration of the current client: advisor and administrators, the lead and first
''' contact dates, business source and introducer, the client's status (changed through the
''' client's own rules) and the client's complaints.
''' </summary>
Public Class ClientAdmin

    ''' <summary>
    ''' This is the loaded client's row, read in Load and written back by SaveScreen.
    ''' </summary>
    Private m_ClientRow As ClientDataSet.ClientRow
    ''' <summary>
    ''' This flag is True while Load fills the controls, so the status handler ignores any change
    ''' made during that time.
    ''' </summary>
    Private m_Loading As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ScreenUtils.SetReadOnly(mReadOnly, Me, Complaint1)
            ' The business source, introducer and complaint controls receive the flag through
            ' their own ReadOnly properties.
            BisSource1.ReadOnly = mReadOnly
            IntroContact.ReadOnly = mReadOnly
            Complaint1.ReadOnly = mReadOnly
        End Set
    End Property

    Private Sub ClientAdmin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_Loading = True
        ' Load needs a loaded client, because it reads row 0 of the client table.
        m_ClientRow = GlobalApp.ClientData.DB.Client(0)
        With m_ClientRow
            ' The advisor list preselects the stored advisor. The admin lists get a blank first
            ' item, so an admin slot can be shown empty.
            GlobalApp.User.FillCombo(cboAdvisor, True, DataAccess.dbnonull(.Item("Advisor")))
            cboAdmin1.Items.Add("")
            GlobalApp.User.FillCombo(cboAdmin1, False, DataAccess.dbnonull(.Item("Admin1Ref")), True)
            cboAdmin2.Items.Add("")
            GlobalApp.User.FillCombo(cboAdmin2, False, DataAccess.dbnonull(.Item("Admin2Ref")), True)
            cboStatus.Text = DataAccess.dbnonull(.Item("Status"))
            ' A null date leaves its picker unchanged.
            If Not IsDBNull(.Item("Lead_Received")) Then dteLeadReceived.DateValue = .Lead_Received
            If Not IsDBNull(.Item("Initial_Contact_Made")) Then dteInitialContact.DateValue = .Initial_Contact_Made
            BisSource1.BusinessSource = DataAccess.dbnonull(.Item("Source"))
            BisSource1.CodeRef = DataAccess.dbnonull(.Item("Source_code"))
            IntroContact.ContactRef = DataAccess.dbnonull(.Item("Introducer"))
        End With
        Complaint1.SalutationVisible = False
        Complaint1.ClientRef = GlobalApp.ClientData.ClientRef
        ' ReadOnly is applied after the fields are filled, so a locked client's values are still
        ' shown.
        Me.ReadOnly = GlobalApp.ClientData.ClientReadOnly
        m_Loading = False
    End Sub

    Public Overrides Function SaveScreen() As Boolean
        ' A read-only screen, or one with no client row, writes nothing. The result is always
        ' False, so this screen never keeps itself open.
        If mReadOnly OrElse m_ClientRow Is Nothing Then Return False
        ' The combos show user names, and FindUserByName turns each one back into the reference
        ' that is stored.
        DataAccess.updateString(m_ClientRow, "Advisor", GlobalApp.User.FindUserByName(cboAdvisor.Text))
        DataAccess.updateString(m_ClientRow, "Admin1Ref", GlobalApp.User.FindUserByName(cboAdmin1.Text))
        DataAccess.updateString(m_ClientRow, "Admin2Ref", GlobalApp.User.FindUserByName(cboAdmin2.Text))
        ' Dates are passed as the pickers' DateString text.
        DataAccess.updateDate(m_ClientRow, "Lead_Received", dteLeadReceived.DateString)
        DataAccess.updateDate(m_ClientRow, "Initial_Contact_Made", dteInitialContact.DateString)
        DataAccess.updateString(m_ClientRow, "Source", BisSource1.BusinessSource)
        DataAccess.updateString(m_ClientRow, "Source_code", BisSource1.CodeRef)
        DataAccess.updateString(m_ClientRow, "Introducer", IntroContact.ContactRef)
        Return False
    End Function

    ''' <summary>
    ''' The dates the status rules check are stored first; a change the client refuses puts the
    ''' old status back.
    ''' </summary>
    Private Sub cboStatus_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStatus.SelectionChangeCommitted
        If m_Loading Then Exit Sub
        ' SaveScreen writes every field, not only the dates, and it writes nothing when the screen
        ' is read-only.
        SaveScreen()
        If Not GlobalApp.ClientData.ChangeClientStatus(cboStatus.Text, GlobalApp.User.UserSettings.MultpleFactFindEnabled) Then
            ' If the change is refused, the combo is reset from the row's Status column.
            cboStatus.Text = DataAccess.dbnonull(m_ClientRow("Status"))
        End If
    End Sub

End Class
