' Edits one user row from the in-memory Users table in a dialog. The constructor finds the row by
' UserRef, and Load shapes the controls for the configured version and firm type. LoadData then
' copies or binds the row's columns into the controls, and Save writes them back and saves the
' system data. IsNew has to be set before the form loads, because LoadData, Save and validateDATA
' read it for password handling, the duplicate-name check and the OK button. Several
' CheckedChanged handlers tie permission boxes together, and since LoadData sets those boxes one
' by one, the handlers also run while loading.
Imports System.Text

Public Class UserDetails
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The row being edited, also handed to UserLogin1 and TrainingAndCompetence1 after loading. It
    ''' is Nothing when the constructor's UserRef matches no row, and then LoadData leaves the
    ''' controls at their designer state.
    ''' </summary>
    Friend _UserRec As crmDBA.UserData.UsersRow
    ''' <summary>
    ''' Built with this form. LoadData ends by calling GetValues, and Bcancel_Click calls
    ''' CheckValues and counts the controls changed since then.
    ''' </summary>
    Dim ValidateForm As New ScreenUtils.Validate_Form(Me)
    ''' <summary>
    ''' Read by LoadData, Save, validateDATA and Bcancel_Click, so it must be set before the form is
    ''' shown.
    ''' </summary>
    Dim mIsNew As Boolean = False
    ''' <summary>
    ''' The name the row had when loaded, kept only for existing users. validateDATA skips the
    ''' duplicate lookup while the name still matches it.
    ''' </summary>
    Dim originalUsername As String
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Looks the row up by UserRef. A typed table's FindBy method returns Nothing when no row
    ''' matches.
    ''' </summary>
    Public Sub New(ByVal id As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        _UserRec = GlobalApp.User.db.Users.FindByUserRef(id)
    End Sub

#End Region
    Public Property IsNew() As Boolean
        Get
            Return mIsNew
        End Get
        Set(ByVal Value As Boolean)
            mIsNew = Value
        End Set
    End Property
    ''' <summary>
    ''' Without a logged-in user or settings, neither the layout changes nor LoadData run, and the
    ''' form opens empty.
    ''' </summary>
    Private Sub UserDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If GlobalApp.User Is Nothing Then
            Exit Sub
        End If
        If GlobalApp.User.UserSettings Is Nothing Then
            Exit Sub
        End If

        ' Hidden controls still receive their loaded values in LoadData, so Save writes those
        ' values back unchanged for this version.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
            Label1.Visible = False
            UsersCompanyName.Visible = False
            lblBranchTeam.Text = "Firm Name"

            Label28.Visible = False
            cboRegion.Visible = False
            Label18.Visible = False
            StartDate.Visible = False
            Label13.Visible = False
            LeaveDate.Visible = False
            LevelList.Visible = False
            ActList.Visible = False
            SuperList.Visible = False
            SubmitReturns.Visible = False

            Label19.Visible = False
            Label16.Visible = False
            LbSupervise.Visible = False
            LbPrimaryRole.Visible = True
            CboPrimaryRole.Visible = True
            LbSecondaryRole.Visible = True
            ckbComplianceOfficeSupervisor.Visible = True
            CkbSystemAdministrator.Visible = True
            CkBIsReadonly.Visible = True

            EditCompliance.Visible = False
            CboSupervisor.Visible = False
            LbSupervisor.Visible = False


            LabelNI.Visible = True
            LabelNI.Text = "Network Extranet User ID"
            NationalInsurance.Visible = True
            NationalInsurance.MaxLength = 20
        End If
        ' This runs after the Sesame block, so the configured grouping label, or "Branch/Team"
        ' when none is set, replaces "Firm Name" there as well.
        lblBranchTeam.Text = GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team")
        ViewTeamWork.Text = "User can only view their own " & GlobalApp.User.GetValue("UserGroupingLabel", "Branch/Team") & " work"

        ' Network control template rights apply only to firms of type ARnetwork.
        If GlobalApp.User.UserSettings.GetFirmFSAtype = crmDBA.SystemInfo.UserSettings.eFirmFSAtype.ARnetwork Then
            CkCanEditNetworkControlTemplate.Visible = True
        Else
            CkCanEditNetworkControlTemplate.Visible = False
        End If


        ' The child controls get the same row object, so their edits land in the row that Save
        ' later writes.
        LoadData()
        UserLogin1.m_userRec = _UserRec
        TrainingAndCompetence1.m_userRec = _UserRec
    End Sub
    ''' <summary>
    ''' Joins the UserRef of every ticked user, each followed by a comma: ticking U1 and U3 gives
    ''' "U1,U3,", the format unPackViewableList reads back. Each checked item is cast to UsersRow,
    ''' so Save calls this only when the list does not hold the placeholder text.
    ''' </summary>
    Private Function GetAllowedUsersSaveString() As String
        Dim toRetrun As New StringBuilder
        Dim userRec As crmDBA.UserData.UsersRow
        For Each userRec In ChkAllowedUsersList.CheckedItems
            toRetrun.Append(userRec.UserRef).Append(",")
        Next
        Return toRetrun.ToString
    End Function
    ''' <summary>
    ''' Runs once, from Load. It adds Text bindings to several controls, and WinForms rejects a
    ''' second binding for the same property, so a second call would fail.
    ''' </summary>
    Private Sub LoadData()

        If _UserRec Is Nothing Then
            Exit Sub
        End If
        If _UserRec.Ishas_Template_ControlNull = False Then
            ChkCanAddTemplates.Checked = GlobalFunctions.ComparisonStringAsBoolean(_UserRec.has_Template_Control)
        End If
        If _UserRec.IsReadOnly_Access_To_Client_DataNull = False Then
            CkBIsReadonly.Checked = _UserRec.ReadOnly_Access_To_Client_Data
        End If

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
            ' An exact match selects the stored role. A role text not in the list (-1) selects
            ' item 1 instead of leaving no selection. Changing the index raises
            ' SelectedIndexChanged and so SetAdvisorState.
            Dim indx As Integer = CboPrimaryRole.FindStringExact(_UserRec.Primary_Role)
            CboPrimaryRole.SelectedIndex = IIf(indx = -1, 1, indx)

            If _UserRec.IsisComplianceOfficerNull() = False Then
                ckbComplianceOfficeSupervisor.Checked = _UserRec.isComplianceOfficer
                EditCompliance.Checked = _UserRec.View_Complance
            End If
            If _UserRec.IsisSystemAdministratorNull() = False Then
                CkbSystemAdministrator.Checked = _UserRec.isSystemAdministrator
            End If
            ' Called explicitly as well, because SelectedIndexChanged fires only when the index
            ' actually changes.
            SetAdvisorState()
            PanelSupervisor.Visible = False
        Else
            EditCompliance.Checked = _UserRec.View_Complance
        End If
        UserName.Text = _UserRec.User_Name
        ' A new row leaves originalUsername unset, and validateDATA then checks any name for
        ' duplicates through IsNew.
        If IsNew = False Then originalUsername = UserName.Text

        GlobalApp.User.FillCombo(Me.CboSupervisor, False, "", False, False, False, False, False)
        If _UserRec.IsAdvisor_SupervisorNull() = False Then
            CboSupervisor.SelectedIndex = CboSupervisor.FindStringExact(_UserRec.Advisor_Supervisor)
        End If

        UsersCompanyName.Text = _UserRec.Company_Name

        ' These three fields and the contact fields below are bound both ways, so edits reach the
        ' row directly and Save has no explicit write for them.
        Firstname.DataBindings.Add(New System.Windows.Forms.Binding("Text", _UserRec, "Firstname"))
        Surname.DataBindings.Add(New System.Windows.Forms.Binding("Text", _UserRec, "Surname"))
        JobTitle.DataBindings.Add(New System.Windows.Forms.Binding("Text", _UserRec, "Job_Title"))
        ' Cleared for a row whose role is "Sesame Employee", so that Branch.Text is not refilled
        ' from the row further down.
        Dim IsNotSesameEmp As Boolean = True

        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
            ' DropDownList limits the branch to the firm names loaded here, and Save later copies
            ' the chosen firm into Company_Name.
            Branch.DropDownStyle = ComboBoxStyle.DropDownList
            Dim ds As DataSet = GlobalFunctions.g_Compliance.Search.GetFirmsDataSet("")
            Dim dr As DataRow

            For Each dr In ds.Tables(0).Rows
                Me.Branch.Items.Add(dr.Item("CompanyName"))
            Next

            ' An employee row has no branch: the box is emptied and disabled, and the row's Branch
            ' is cleared.
            If _UserRec.Primary_Role = "Sesame Employee" Then
                Branch.SelectedIndex = -1
                Branch.Text = ""
                Branch.Enabled = False
                _UserRec.Branch = ""
                IsNotSesameEmp = False
                ViewTeamWork.Checked = False
            Else
                ViewTeamWork.Checked = True
            End If
            ' Only a current user with that role may change the branch. Anyone else gets a locked
            ' box, and a new row inherits their own branch. The role is also removed from the
            ' list, so they cannot assign it.
            If GlobalApp.CurrentUser.Primary_Role = "Sesame Employee" Then
                Branch.Enabled = True
            Else
                Branch.Enabled = False
                If _UserRec.RowState = DataRowState.Added Then _UserRec.Branch = GlobalApp.CurrentUser.Branch
                CboPrimaryRole.Items.Remove("Sesame Employee")
            End If

            ViewTeamWork.Enabled = False
            ViewTeamWork.Visible = False

            ' Estate agent branches come from the EstateAgentBranchList group. The entry whose
            ' BranchCode matches the row's, compared without regard to case, is shown, and Save
            ' writes the selected entry's BranchCode back.
            If GlobalApp.User.UserSettings.isTelbeRel Then
                Dim branchList As crmDBA.UserData.ListsRow() = GlobalApp.User.GetListRowsByGroupName("EstateAgentBranchList")
                EstateAgentBranch.DisplayMember = "ItemValue"
                EstateAgentBranch.DataSource = branchList
                EstateAgentBranchLabel.Visible = True
                EstateAgentBranch.Visible = True
                Dim estateBranch As crmDBA.UserData.ListsRow
                For Each estateBranch In branchList
                    If String.Compare(_UserRec.BranchCode, estateBranch.BranchCode, True) = 0 Then
                        EstateAgentBranch.Text = estateBranch.ItemValue
                        Exit For
                    End If
                Next
            End If
        Else
            GlobalApp.User.FillBranchCombo(Me.Branch)
            ViewTeamWork.Checked = _UserRec.View_BranchWorkOnly
        End If
        If IsNotSesameEmp Then
            Branch.Text = _UserRec.Branch
        End If

        ViewOwnWork.Checked = _UserRec.View_OwnWorkOnly
        Dim tmpUser As crmDBA.UserData.UsersRow = Nothing
        ' Existing rows, and new rows that already have a branch, list the other users of that
        ' branch. Otherwise the list holds only a placeholder string, which Save looks for so that
        ' Viewable_by_list is left alone.
        If (_UserRec.RowState <> DataRowState.Added) Or (_UserRec.Branch.Length > 0) Then
            For Each tmpUser In GlobalApp.User.GetUsers(_UserRec.Branch, True, False).Tables(0).Rows
                If tmpUser.UserRef <> _UserRec.UserRef Then ChkAllowedUsersList.Items.Add(tmpUser)
            Next
            unPackViewableList()
        Else
            ChkAllowedUsersList.Items.Add("Please save first")
        End If

        Email.DataBindings.Add(New System.Windows.Forms.Binding("Text", _UserRec, "Email"))
        WorkTel.DataBindings.Add(New System.Windows.Forms.Binding("Text", _UserRec, "Work_Tel"))
        Mobile.DataBindings.Add(New System.Windows.Forms.Binding("Text", _UserRec, "Mobile_Tel"))
        Notes.DataBindings.Add(New System.Windows.Forms.Binding("Text", _UserRec, "Notes"))

        If _UserRec.IsCommission_SplitNull = False Then ComisSplit.Text = _UserRec.Commission_Split.ToString
        If _UserRec.IsCommission_SplitFlatFeeNull = False Then TextBoxCommissionFlatFee.Text = _UserRec.Commission_SplitFlatFee.ToString
        ' A missing basis shows as "Net". A missing split percentage becomes 0 below, so Save has
        ' a number to write.
        If _UserRec.IsCommission_SplitBasisNull Then
            cboCommSplitOf.Text = "Net"
        Else
            cboCommSplitOf.Text = _UserRec.Commission_SplitBasis
        End If
        If ComisSplit.Text = "" Then ComisSplit.Text = 0

        txtFax.DataBindings.Add(New System.Windows.Forms.Binding("Text", _UserRec, "Fax"))
        Address.Line1.Text = _UserRec.Address_Line1
        Address.Line2.Text = _UserRec.Address_Line2
        Address.Line3.Text = _UserRec.Address_Line3
        Address.Line4.Text = _UserRec.Address_Line4
        Address.PostCode = _UserRec.Post_Code

        Disabled.Checked = _UserRec.Disable_Login
        EditUsers.Checked = _UserRec.Edit_Users
        EditSysSettings.Checked = _UserRec.Edit_Settings
        EditCommissions.Checked = _UserRec.View_Commissions
        CanDelete.Checked = _UserRec.Delete_Data
        chkViewClosedClient.Checked = _UserRec.View_ClosedClients
        Dim viewClosedClients As Boolean
        ' An unparsable setting leaves viewClosedClients False, which hides the box.
        Boolean.TryParse(GlobalApp.User.GetValue("AdvisorNoViewClosed", "False"), viewClosedClients)
        chkViewClosedClient.Visible = viewClosedClients
        cboRegion.Text = _UserRec._Region

        If _UserRec.IsCanUserEditProductDetailsAfterApplicationDateEnteredNull = False Then ChkUserCanEditProductDetailsAfterApplicationDateIsEntered.Checked = _UserRec.CanUserEditProductDetailsAfterApplicationDateEntered

        AdvisorCheck.Checked = _UserRec.Advisor
        ' Set here as well, because the CheckedChanged handler that keeps GroupBox1 in step fires
        ' only when the value changes.
        GroupBox1.Enabled = AdvisorCheck.Checked
        chkIntroducerRole.Checked = _UserRec.CanAssignIntroducer

        Title.Text = _UserRec.Title
        ' The setting is read as a string, with "8" when it is absent, and converted to the
        ' Integer MaxLength.
        Password.MaxLength = GlobalApp.User.GetValue(crmDBA.PassWord.SetUpValues.PasswordMaxLength.ToString, "8")

        LevelList.Text = _UserRec.Advisor_Level
        If _UserRec.IsLeaving_DateNull = False Then LeaveDate.Text = _UserRec.Leaving_Date
        If _UserRec.IsStart_DateNull = False Then StartDate.Text = _UserRec.Start_Date
        If _UserRec.IsLastAuditNull = False Then LastAudit.DateString = _UserRec.LastAudit


        RiskWeight.Value = _UserRec.SupervisorRiskWeight

        If _UserRec.IscanEditNetworkControlTemplatesNull = False Then
            CkCanEditNetworkControlTemplate.Checked = _UserRec.canEditNetworkControlTemplates
        End If


        ' A null in these permission columns shows as ticked, so saving such a row stores True for
        ' them. CanAttachDocsWhenReadOnly is the exception and keeps its designer state.
        If _UserRec.IsCanEditContactsAfterCreationNull() = False Then
            CanEditContactsAfterCreation.Checked = _UserRec.CanEditContactsAfterCreation
        Else
            CanEditContactsAfterCreation.Checked = True
        End If
        If _UserRec.IsCanEditCaseAccountsNull() = False Then
            CanEditCaseAccounts.Checked = _UserRec.CanEditCaseAccounts
        Else
            CanEditCaseAccounts.Checked = True
        End If
        If _UserRec.IsCanReassignWorkNull() = False Then
            CanReassignWork.Checked = _UserRec.CanReassignWork
        Else
            CanReassignWork.Checked = True
        End If
        If _UserRec.IsCanAttachDocsWhenReadOnlyNull() = False Then
            CanAttachDocsWhenReadOnly.Checked = _UserRec.CanAttachDocsWhenReadOnly
        End If
        If _UserRec.IsCanViewAdHocReportsNull = False Then
            CanViewAdHocReports.Checked = _UserRec.CanViewAdHocReports
        Else
            CanViewAdHocReports.Checked = True
        End If

        If _UserRec.IsCanViewReportsNull = False Then
            CanViewReports.Checked = _UserRec.CanViewReports
        Else
            CanViewReports.Checked = True
        End If

        Dim i As Integer
        For i = 0 To ActList.Items.Count - 1
            ' IndexOf is a substring test on the stored text. "Insurance, Mortgages" checks those
            ' two items.
            If _UserRec.Activities.IndexOf(ActList.Items(i)) >= 0 Then ActList.SetItemChecked(i, True)
        Next
        For i = 0 To SuperList.Items.Count - 1
            If _UserRec.Supervision_Types.IndexOf(SuperList.Items(i)) >= 0 Then SuperList.SetItemChecked(i, True)
        Next

        ' Save turns the chosen names back into refs with FindUserByName and writes a ref only
        ' when it differs from the stored one.
        GlobalApp.User.FillCombo(Me.cboAdminis, False, _UserRec.AdministratorRef, True, False, False, False, False)
        GlobalApp.User.FillCombo(Me.cboCompliaceOff, False, _UserRec.Compliance_OfficerRef, False, True, False, False, False)
        txtMortCheck.Text = _UserRec.MortCheckPercent
        txtCheckNext.Text = _UserRec.MortCheckNext
        ' A new user's OK stays disabled until validateDATA accepts the name and password as those
        ' boxes are left.
        If IsNew = True Then OK.Enabled = False
        UserName.Focus()

        If GlobalApp.User.UserSettings.GetCDversion() = crmDBA.SystemInfo.UserSettings.eCDversion.Cobalt Then

            chkIntroducerRole.Visible = False
        End If

        NationalInsurance.Text = _UserRec.NationalInsuranceNumber

        ' A new user types the first password directly. An existing user's box stays hidden until
        ' BResetPassword is clicked, and Save rehashes only text that is not blank.
        If IsNew Then
            Password.Text = ""
            Password.Visible = True
            BResetPassword.Visible = False
        Else
            Password.Visible = False
            BResetPassword.Visible = True
        End If

        Labelislocked.Text = _UserRec.isUserLockedOut.ToString

        ' Kept last, so that every control already holds its loaded value when GetValues runs.
        ValidateForm.GetValues()
    End Sub
    ''' <summary>
    ''' Ticks each listed user whose UserRef appears in Viewable_by_list. SetItemChecked needs a
    ''' position, so index counts the items passed: with items U1, U2, U3 and a stored "U3,U1," it
    ''' ticks positions 2 and 0. LoadData calls this only after filling the list with rows, so every
    ''' item is a UsersRow.
    ''' </summary>
    Private Sub unPackViewableList()
        Dim viewableUserRefs() As String = Split(_UserRec.Viewable_by_list, ",")
        Dim index As Integer
        Dim userRef As String
        Dim tmpUser As crmDBA.UserData.UsersRow
        For Each userRef In viewableUserRefs
            index = 0
            For Each tmpUser In ChkAllowedUsersList.Items
                If tmpUser.UserRef = userRef Then
                    ChkAllowedUsersList.SetItemChecked(index, True)
                    Exit For
                End If
                index = index + 1
            Next
        Next
    End Sub
    ''' <summary>
    ''' Writes the controls back into _UserRec, mostly through the DataAccess update helpers that
    ''' take a column name, then saves all system data and closes the form.
    ''' </summary>
    Private Sub Save()
        Dim ActString As String
        Dim i As Integer
        Dim check As Boolean
        Dim selEstateBranch As crmDBA.UserData.ListsRow

        crmDBA.DataAccess.updateString(_UserRec, "Branch", Branch.Text)

        crmDBA.DataAccess.updateBoolean(_UserRec, "has_Template_Control", ChkCanAddTemplates.Checked)

        _UserRec.ReadOnly_Access_To_Client_Data = CkBIsReadonly.Checked

        crmDBA.DataAccess.updateString(_UserRec, "Advisor_Supervisor", CboSupervisor.Text)

        crmDBA.DataAccess.updateString(_UserRec, "User_Name", UserName.Text)

        crmDBA.DataAccess.updateString(_UserRec, "Address_Line1", Address.Line1.Text)
        crmDBA.DataAccess.updateString(_UserRec, "Address_Line2", Address.Line2.Text)
        crmDBA.DataAccess.updateString(_UserRec, "Address_Line3", Address.Line3.Text)
        crmDBA.DataAccess.updateString(_UserRec, "Address_Line4", Address.Line4.Text)
        crmDBA.DataAccess.updateString(_UserRec, "Post_Code", Address.PostCode)
        crmDBA.DataAccess.updateString(_UserRec, "Title", Title.Text)

        ' A new user cannot be saved without a password. The message is shown and the method
        ' returns before SaveSystemData is called.
        If IsNew = True Then
            If Password.Text <> "" Then
                _UserRec.EYP_Password = crmDBA.PassWord.GetHash(Password.Text)
            Else
                Password.Focus()
                GlobalFunctions.MsgBox("A password is required", MsgBoxStyle.Information, "The Key", False)
                Exit Sub
            End If
        Else
            ' For an existing user, a new password also clears the lockout and resets the counter.
            ' A blank box keeps the stored hash.
            If Password.Text <> "" Then
                _UserRec.EYP_Password = crmDBA.PassWord.GetHash(Password.Text)
                _UserRec.isUserLockedOut = False
                _UserRec.Password_Counter = 0
            End If
        End If

        crmDBA.DataAccess.updateBoolean(_UserRec, "Edit_Users", EditUsers.Checked)
        crmDBA.DataAccess.updateBoolean(_UserRec, "Disable_Login", Disabled.Checked)
        ' In the Sesame version View_Complance follows the compliance officer box, because
        ' EditCompliance is hidden there.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
            _UserRec.Primary_Role = CboPrimaryRole.Text


            _UserRec.isComplianceOfficer = ckbComplianceOfficeSupervisor.Checked


            _UserRec.isSystemAdministrator = CkbSystemAdministrator.Checked
            crmDBA.DataAccess.updateBoolean(_UserRec, "View_Complance", ckbComplianceOfficeSupervisor.Checked)
        Else
            crmDBA.DataAccess.updateBoolean(_UserRec, "View_Complance", EditCompliance.Checked)
        End If
        crmDBA.DataAccess.updateBoolean(_UserRec, "canEditNetworkControlTemplates", CkCanEditNetworkControlTemplate.Checked)

        crmDBA.DataAccess.updateBoolean(_UserRec, "CanEditContactsAfterCreation", CanEditContactsAfterCreation.Checked)
        crmDBA.DataAccess.updateBoolean(_UserRec, "CanEditCaseAccounts", CanEditCaseAccounts.Checked)
        crmDBA.DataAccess.updateBoolean(_UserRec, "CanReassignWork", CanReassignWork.Checked)
        crmDBA.DataAccess.updateBoolean(_UserRec, "CanAttachDocsWhenReadOnly", CanAttachDocsWhenReadOnly.Checked)

        crmDBA.DataAccess.updateBoolean(_UserRec, "Edit_Settings", EditSysSettings.Checked)
        crmDBA.DataAccess.updateBoolean(_UserRec, "View_Commissions", EditCommissions.Checked)
        crmDBA.DataAccess.updateBoolean(_UserRec, "Delete_Data", CanDelete.Checked)
        crmDBA.DataAccess.updateBoolean(_UserRec, "View_ClosedClients", chkViewClosedClient.Checked)
        crmDBA.DataAccess.updateBoolean(_UserRec, "CanAssignIntroducer", chkIntroducerRole.Checked)

        crmDBA.DataAccess.updateBoolean(_UserRec, "CanUserEditProductDetailsAfterApplicationDateEntered", ChkUserCanEditProductDetailsAfterApplicationDateIsEntered.Checked)

        crmDBA.DataAccess.updateBoolean(_UserRec, "View_OwnWorkOnly", ViewOwnWork.Checked)
        crmDBA.DataAccess.updateBoolean(_UserRec, "View_BranchWorkOnly", ViewTeamWork.Checked)

        crmDBA.DataAccess.updateBoolean(_UserRec, "Advisor", AdvisorCheck.Checked)
        ' A date is written only when its text parses as a date, so a cleared or invalid box keeps
        ' the stored date.
        If IsDate(LeaveDate.Text) Then crmDBA.DataAccess.updateDate(_UserRec, "Leaving_Date", LeaveDate.Text)
        If IsDate(StartDate.Text) Then crmDBA.DataAccess.updateDate(_UserRec, "Start_Date", StartDate.Text)
        If IsDate(LastAudit.DateString) Then crmDBA.DataAccess.updateDate(_UserRec, "LastAudit", LastAudit.DateString)
        crmDBA.DataAccess.updateString(_UserRec, "Advisor_Level", LevelList.Text)
        crmDBA.DataAccess.updateNumeric(_UserRec, "SupervisorRiskWeight", RiskWeight.Value.ToString)
        crmDBA.DataAccess.updateString(_UserRec, "Region", cboRegion.Text)
        crmDBA.DataAccess.updateNumeric(_UserRec, "Commission_Split", ComisSplit.Text)
        crmDBA.DataAccess.updateNumeric(_UserRec, "Commission_SplitFlatFee", TextBoxCommissionFlatFee.Text)
        crmDBA.DataAccess.updateString(_UserRec, "Commission_SplitBasis", cboCommSplitOf.Text)
        crmDBA.DataAccess.updateNumeric(_UserRec, "MortCheckPercent", txtMortCheck.Text)
        crmDBA.DataAccess.updateNumeric(_UserRec, "MortCheckNext", txtCheckNext.Text)
        crmDBA.DataAccess.updateString(_UserRec, "NationalInsuranceNumber", NationalInsurance.Text)

        ' FindUserByName turns the selected display name into a ref, and the column is written
        ' only when that ref differs from the stored one.
        If _UserRec.AdministratorRef <> GlobalApp.User.FindUserByName(cboAdminis.Text) Then crmDBA.DataAccess.updateString(_UserRec, "AdministratorRef", GlobalApp.User.FindUserByName(cboAdminis.Text))
        If _UserRec.Compliance_OfficerRef <> GlobalApp.User.FindUserByName(cboCompliaceOff.Text) Then crmDBA.DataAccess.updateString(_UserRec, "Compliance_OfficerRef", GlobalApp.User.FindUserByName(cboCompliaceOff.Text))
        crmDBA.DataAccess.updateBoolean(_UserRec, "CanViewAdHocReports", CanViewAdHocReports.Checked)

        crmDBA.DataAccess.updateBoolean(_UserRec, "CanViewReports", CanViewReports.Checked)
        ActString = ""

        ' Joins the ticked items with ", " and trims the final separator. Ticking Insurance and
        ' Mortgages gives "Insurance, Mortgages, ", which is trimmed to "Insurance, Mortgages",
        ' the form LoadData reads back by substring.
        For i = 0 To ActList.Items.Count - 1
            If ActList.GetItemChecked(i) = True Then ActString = ActString & ActList.Items(i) & ", "
        Next

        If ActString.Length > 0 Then ActString = ActString.Substring(0, ActString.Length - 2)
        crmDBA.DataAccess.updateString(_UserRec, "Activities", ActString)

        ActString = ""
        ' The supervision types use the same format.
        For i = 0 To SuperList.Items.Count - 1
            If SuperList.GetItemChecked(i) = True Then ActString = ActString & SuperList.Items(i) & ", "
        Next

        If ActString.Length > 0 Then ActString = ActString.Substring(0, ActString.Length - 2)
        crmDBA.DataAccess.updateString(_UserRec, "Supervision_Types", ActString)

        ' The placeholder is present only when LoadData listed no users, and in that case the
        ' stored list is kept.
        If ChkAllowedUsersList.Items.IndexOf("Please save first") = -1 Then
            _UserRec.Viewable_by_list = GetAllowedUsersSaveString()
        End If

        ' A chosen firm name becomes the company name here, before Company_Name is written below.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
            If Branch.Text.Length > 0 Then
                UsersCompanyName.Text = Branch.Text
            End If
            If GlobalApp.User.UserSettings.isTelbeRel Then
                If Not EstateAgentBranch.SelectedItem Is Nothing Then
                    selEstateBranch = EstateAgentBranch.SelectedItem
                    crmDBA.DataAccess.updateString(_UserRec, "BranchCode", selEstateBranch.BranchCode)
                End If
            End If
        End If
        crmDBA.DataAccess.updateString(_UserRec, "Company_Name", UsersCompanyName.Text)

        ' check holds the result of SaveSystemData, and only a true result adds grid configuration
        ' rows for a new user.
        check = GlobalApp.SaveSystemData()
        ' When the edited row is the logged-in user, matched by UID, CurrentUser is replaced by
        ' this row so the session uses the edited values.
        If Not _UserRec.IsUIDNull AndAlso (GlobalApp.CurrentUser.UID = _UserRec.UID) Then
            GlobalApp.CurrentUser = _UserRec
        End If
        If IsNew Then
            If check Then GlobalApp.GridConfig.AddUserGridConfigRows(_UserRec.UserRef)
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Keeps GroupBox1 usable only for advisors. SetAdvisorState changes AdvisorCheck, so it
    ''' reaches this handler as well.
    ''' </summary>
    Private Sub AdvisorCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvisorCheck.CheckedChanged
        GroupBox1.Enabled = AdvisorCheck.Checked
    End Sub

    ''' <summary>
    ''' Only validateDATA enables this button.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.Click
        Save()
    End Sub

    ''' <summary>
    ''' Closes at once when nothing has changed since loading, and otherwise asks first. For a new
    ''' user the added row is rejected, which removes it from the table, so an abandoned new user is
    ''' not saved later.
    ''' </summary>
    Private Sub Bcancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bcancel.Click
        ValidateForm.CheckValues()
        If ValidateForm.List.CountControlsThatHaveBeenChanged = 0 Then
            Me.Close()
            If IsNew Then
                _UserRec.RejectChanges()
            End If
            Exit Sub
        Else
            Dim msg As String
            ' Chooses singular or plural wording: 3 changed controls give "3 changes have been
            ' made!".
            If ValidateForm.List.CountControlsThatHaveBeenChanged = 1 Then
                msg = String.Format("1 change has been made! Do you want to discard changes")
            Else
                msg = String.Format("{0} changes have been made! Do you want to discard changes", ValidateForm.List.CountControlsThatHaveBeenChanged)
            End If

            If MessageBox.Show(msg, "User Details", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
                If IsNew Then
                    _UserRec.RejectChanges()
                End If
            Else
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called only with TextBox senders from PasswordValidated. A renamed existing user is checked
    ''' for duplicates only when the name differs from the one loaded. The duplicate message appears
    ''' only when leaving UserName, but OK is disabled either way. The user's own row, which holds the
    ''' name once saved (the form is validated again as it closes), is no duplicate.
    ''' </summary>
    Friend Sub validateDATA(ByVal sender As Object)
        If UserName.Text = "" Then
            GlobalFunctions.MsgBox("Username is required", MsgBoxStyle.Information, "The Key", False)
            UserName.Focus()
            OK.Enabled = False
        ElseIf ((IsNew = True Or originalUsername <> UserName.Text) AndAlso GlobalApp.User.FindUserByName(UserName.Text, True) <> "" AndAlso GlobalApp.User.FindUserByName(UserName.Text, True) <> _UserRec.UserRef) Then
            If String.Compare(CType(sender, System.Windows.Forms.TextBox).Name, UserName.Name, True) = 0 Then
                GlobalFunctions.MsgBox("The user name " & UserName.Text & " already exists. " & System.Environment.NewLine & "please enter a unique one", MsgBoxStyle.Information, "The Key", False)
                UserName.SelectionStart = 0
                UserName.SelectionLength = UserName.Text.Length
                UserName.SelectAll()
                UserName.Focus()
            End If
            OK.Enabled = False
        ElseIf (CType(sender, System.Windows.Forms.TextBox).Name = Me.Password.Name) AndAlso (Me.Password.Text = "") Then
            GlobalFunctions.MsgBox("password is required", MsgBoxStyle.Information, "The Key", False)
            Me.Password.Focus()
            OK.Enabled = False
        Else
            OK.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles both boxes. A visible password is first checked by PassWord.IsValid against the user
    ''' name and the app settings. A rejected password is cleared and refocused, and validateDATA is
    ''' skipped, so OK keeps its current state.
    ''' </summary>
    Private Sub PasswordValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Password.Validated, UserName.Validated
        If TypeOf sender Is System.Windows.Forms.TextBox Then
            ' A hidden password box (an existing user's, until Reset) is not being typed in; the
            ' form is validated again as it closes.
            If CType(sender, System.Windows.Forms.TextBox) Is Password AndAlso Not Password.Visible Then Exit Sub
            If CType(sender, System.Windows.Forms.TextBox) Is Password Then
                If crmDBA.PassWord.IsValid(Password.Text, UserName.Text, GlobalApp.User) = False Then
                    Password.Text = ""
                    Password.Focus()
                    Exit Sub
                End If
            End If
        End If
        validateDATA(sender)
    End Sub

    ''' <summary>
    ''' Copies only the five address fields of the user picked in UserAddresses into the controls.
    ''' The row changes only when Save runs.
    ''' </summary>
    Private Sub CopyAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAddress.Click
        Dim ua As New UserAddresses

        If ua.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim user As crmDBA.UserData.UsersRow = CType(ua.Users.SelectedItem, crmDBA.UserData.UsersRow)
            Address.Line1.Text = user.Address_Line1
            Address.Line2.Text = user.Address_Line2
            Address.Line3.Text = user.Address_Line3
            Address.Line4.Text = user.Address_Line4
            Address.PostCode = user.Post_Code
        End If
    End Sub


    ''' <summary>
    ''' Also raised when LoadData sets the stored role, so the advisor rules apply when the form
    ''' opens.
    ''' </summary>
    Private Sub CboPrimaryRole_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboPrimaryRole.SelectedIndexChanged
        SetAdvisorState()
    End Sub
    ''' <summary>
    ''' Applies only when GetCDversion is Sesame. Advisor roles force the advisor flag on, and Other
    ''' and Administrator force it off. Through AdvisorCheck_CheckedChanged this also enables or
    ''' disables GroupBox1. Any role except the last, and any text not listed, leaves the boxes
    ''' unchanged.
    ''' </summary>
    Private Sub SetAdvisorState()
        If GlobalApp.User.UserSettings.GetCDversion <> crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then
            Exit Sub
        End If

        Dim advisorRoleLabel As String = CboPrimaryRole.Text

        Select Case advisorRoleLabel

            Case "Principal"
                AdvisorCheck.Enabled = True
                SetCheckBoxSystemUserTemplateHelper(False)
                Exit Sub
            Case "Advisor", "Trainee Advisor"
                AdvisorCheck.Enabled = False
                AdvisorCheck.Checked = True
                SetCheckBoxSystemUserTemplateHelper(False)
                Exit Sub
            Case "Other", "Administrator"
                AdvisorCheck.Enabled = False
                AdvisorCheck.Checked = False
                SetCheckBoxSystemUserTemplateHelper(False)
                Exit Sub
            ' Re-enables the settings, user and template boxes that other roles disable, without
            ' changing whether they are ticked.
            Case "Sesame Employee"
                EditSysSettings.Enabled = True
                EditUsers.Enabled = True
                ChkCanAddTemplates.Enabled = True
                CkCanEditNetworkControlTemplate.Enabled = True
                Exit Sub
            Case Else
                Exit Sub

        End Select
    End Sub

    ''' <summary>
    ''' Sets both the enabled and the ticked state of the two boxes to mode. Unticking the network
    ''' template box raises its handler, which re-enables ChkCanAddTemplates.
    ''' </summary>
    Private Sub SetCheckBoxSystemUserTemplateHelper(ByVal mode As Boolean)

        EditSysSettings.Enabled = mode
        EditSysSettings.Checked = mode

        CkCanEditNetworkControlTemplate.Enabled = mode
        CkCanEditNetworkControlTemplate.Checked = mode

    End Sub
    ''' <summary>
    ''' Applies only to the "Sesame Employee" role, where the four view, delete and compliance
    ''' rights follow this box. During LoadData this box is set before ViewOwnWork, CanDelete and
    ''' chkViewClosedClient are read from the row, so the stored values win for those three.
    ''' </summary>
    Private Sub ckbComplianceOfficeSupervisor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbComplianceOfficeSupervisor.CheckedChanged
        If CboPrimaryRole.Text.Equals("Sesame Employee") = False Then
            Exit Sub
        End If

        If ckbComplianceOfficeSupervisor.Checked = False Then
            ViewOwnWork.Checked = False
            chkViewClosedClient.Checked = False
            CanDelete.Checked = False
            EditCompliance.Checked = False
        Else
            ViewOwnWork.Checked = True
            chkViewClosedClient.Checked = True
            CanDelete.Checked = True
            EditCompliance.Checked = True
        End If


    End Sub

    ''' <summary>
    ''' Unticking removes settings, user and compliance editing. Ticking grants user and compliance
    ''' editing, and grants settings editing only to the "Sesame Employee" role. In LoadData this
    ''' fires before EditUsers and EditSysSettings are loaded, so their stored values replace what
    ''' it set.
    ''' </summary>
    Private Sub CkbSystemAdministrator_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkbSystemAdministrator.CheckedChanged
        If CkbSystemAdministrator.Checked = False Then
            EditSysSettings.Checked = False
            EditUsers.Checked = False
            EditCompliance.Checked = False
        Else
            If CboPrimaryRole.Text.Equals("Sesame Employee") Then
                EditSysSettings.Checked = True
            End If
            EditUsers.Checked = True
            EditCompliance.Checked = True
        End If


    End Sub

    ''' <summary>
    ''' Ticking read-only clears six editing rights. Unticking restores none of them.
    ''' </summary>
    Private Sub CkBIsReadonly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkBIsReadonly.CheckedChanged
        If CkBIsReadonly.Checked = True Then
            EditSysSettings.Checked = False
            EditUsers.Checked = False
            ChkCanAddTemplates.Checked = False
            ChkUserCanEditProductDetailsAfterApplicationDateIsEntered.Checked = False
            CanDelete.Checked = False
            chkIntroducerRole.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Showing the box lets PasswordValidated check the new text, and Save then hashes it and
    ''' unlocks the account.
    ''' </summary>
    Private Sub BResetPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BResetPassword.Click
        Password.Visible = True
        Password.Clear()

    End Sub

    ''' <summary>
    ''' Network template rights imply template adding, so ticking forces ChkCanAddTemplates on and
    ''' locks it. Unticking only unlocks it and leaves it ticked.
    ''' </summary>
    Private Sub CkCanEditNetworkControlTemplate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkCanEditNetworkControlTemplate.CheckedChanged
        If CkCanEditNetworkControlTemplate.Checked = True Then
            ChkCanAddTemplates.Checked = True
            ChkCanAddTemplates.Enabled = False
        Else
            ChkCanAddTemplates.Enabled = True
        End If
    End Sub
End Class
