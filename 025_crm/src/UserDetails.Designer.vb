<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ChkUserCanEditProductDetailsAfterApplicationDateIsEntered As System.Windows.Forms.CheckBox
    Friend WithEvents LabelNI As System.Windows.Forms.Label
    Friend WithEvents CopyAddress As System.Windows.Forms.Button
    Friend WithEvents NationalInsurance As System.Windows.Forms.TextBox
    Friend WithEvents CkbSystemAdministrator As System.Windows.Forms.CheckBox
    Friend WithEvents ckbComplianceOfficeSupervisor As System.Windows.Forms.CheckBox
    Friend WithEvents LbPrimaryRole As System.Windows.Forms.Label
    Friend WithEvents CboPrimaryRole As System.Windows.Forms.ComboBox
    Friend WithEvents LbSecondaryRole As System.Windows.Forms.Label
    Friend WithEvents CboSupervisor As System.Windows.Forms.ComboBox
    Friend WithEvents ChkCanAddTemplates As System.Windows.Forms.CheckBox
    Friend WithEvents CkBIsReadonly As System.Windows.Forms.CheckBox
    Friend WithEvents CkCanEditNetworkControlTemplate As System.Windows.Forms.CheckBox
    Friend WithEvents CanEditContactsAfterCreation As System.Windows.Forms.CheckBox
    Friend WithEvents CanEditCaseAccounts As System.Windows.Forms.CheckBox
    Friend WithEvents CanReassignWork As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents LbOtherusers As System.Windows.Forms.Label
    Friend WithEvents ChkAllowedUsersList As System.Windows.Forms.CheckedListBox
    Friend WithEvents ViewTeamWork As System.Windows.Forms.CheckBox
    Friend WithEvents ViewOwnWork As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LbSupervisor As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BResetPassword As System.Windows.Forms.Button
    Friend WithEvents Labelislocked As System.Windows.Forms.Label
    Friend WithEvents Labelltxt As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CanAttachDocsWhenReadOnly As System.Windows.Forms.CheckBox
    Friend WithEvents UserLogin1 As crm.UserLogin
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Surname As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Title As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Firstname As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblBranchTeam As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComisSplit As crm.NumberBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents AdvisorCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Disabled As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents UserName As System.Windows.Forms.TextBox
    Friend WithEvents Password As System.Windows.Forms.TextBox
    Friend WithEvents UsersCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents JobTitle As System.Windows.Forms.TextBox
    Friend WithEvents Email As System.Windows.Forms.TextBox
    Friend WithEvents WorkTel As System.Windows.Forms.TextBox
    Friend WithEvents Mobile As System.Windows.Forms.TextBox
    Friend WithEvents Address As crm.Address
    Friend WithEvents EditSysSettings As System.Windows.Forms.CheckBox
    Friend WithEvents EditUsers As System.Windows.Forms.CheckBox
    Friend WithEvents EditCompliance As System.Windows.Forms.CheckBox
    Friend WithEvents EditCommissions As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LevelList As System.Windows.Forms.ComboBox
    Friend WithEvents LastAudit As crm.DateLookup
    Friend WithEvents ActList As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents RiskWeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CanDelete As System.Windows.Forms.CheckBox
    Friend WithEvents SubmitReturns As System.Windows.Forms.CheckBox
    Friend WithEvents TabLogins As System.Windows.Forms.TabPage
    Friend WithEvents Branch As System.Windows.Forms.ComboBox
    Friend WithEvents LbSupervise As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboAdminis As System.Windows.Forms.ComboBox
    Friend WithEvents cboCompliaceOff As System.Windows.Forms.ComboBox
    Friend WithEvents SuperList As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtFSAno As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents chkViewClosedClient As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtMortCheck As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckNext As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboRegion As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents StartDate As crm.DateLookup
    Friend WithEvents LeaveDate As crm.DateLookup
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Bcancel As System.Windows.Forms.Button
    Friend WithEvents chkIntroducerRole As System.Windows.Forms.CheckBox
    Friend WithEvents PanelSupervisor As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.EstateAgentBranch = New System.Windows.Forms.ComboBox()
        Me.EstateAgentBranchLabel = New System.Windows.Forms.Label()
        Me.Labelislocked = New System.Windows.Forms.Label()
        Me.Labelltxt = New System.Windows.Forms.Label()
        Me.BResetPassword = New System.Windows.Forms.Button()
        Me.NationalInsurance = New System.Windows.Forms.TextBox()
        Me.CopyAddress = New System.Windows.Forms.Button()
        Me.LabelNI = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LeaveDate = New crm.DateLookup()
        Me.StartDate = New crm.DateLookup()
        Me.cboRegion = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtFSAno = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Branch = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Notes = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Address = New crm.Address()
        Me.Password = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.UserName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Mobile = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.WorkTel = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Email = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblBranchTeam = New System.Windows.Forms.Label()
        Me.JobTitle = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Surname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Title = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Firstname = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.UsersCompanyName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Disabled = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PanelSupervisor = New System.Windows.Forms.Panel()
        Me.LbSupervisor = New System.Windows.Forms.Label()
        Me.CboSupervisor = New System.Windows.Forms.ComboBox()
        Me.AdvisorCheck = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CanViewReports = New System.Windows.Forms.CheckBox()
        Me.CanViewAdHocReports = New System.Windows.Forms.CheckBox()
        Me.CanAttachDocsWhenReadOnly = New System.Windows.Forms.CheckBox()
        Me.CanReassignWork = New System.Windows.Forms.CheckBox()
        Me.CkCanEditNetworkControlTemplate = New System.Windows.Forms.CheckBox()
        Me.CanEditContactsAfterCreation = New System.Windows.Forms.CheckBox()
        Me.CanEditCaseAccounts = New System.Windows.Forms.CheckBox()
        Me.CkBIsReadonly = New System.Windows.Forms.CheckBox()
        Me.ChkCanAddTemplates = New System.Windows.Forms.CheckBox()
        Me.EditSysSettings = New System.Windows.Forms.CheckBox()
        Me.EditUsers = New System.Windows.Forms.CheckBox()
        Me.EditCompliance = New System.Windows.Forms.CheckBox()
        Me.ChkUserCanEditProductDetailsAfterApplicationDateIsEntered = New System.Windows.Forms.CheckBox()
        Me.EditCommissions = New System.Windows.Forms.CheckBox()
        Me.chkIntroducerRole = New System.Windows.Forms.CheckBox()
        Me.CanDelete = New System.Windows.Forms.CheckBox()
        Me.SubmitReturns = New System.Windows.Forms.CheckBox()
        Me.chkViewClosedClient = New System.Windows.Forms.CheckBox()
        Me.LbSecondaryRole = New System.Windows.Forms.Label()
        Me.CkbSystemAdministrator = New System.Windows.Forms.CheckBox()
        Me.LbPrimaryRole = New System.Windows.Forms.Label()
        Me.ckbComplianceOfficeSupervisor = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboCommSplitOf = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxCommissionFlatFee = New crm.NumberBox()
        Me.txtCheckNext = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMortCheck = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cboCompliaceOff = New System.Windows.Forms.ComboBox()
        Me.cboAdminis = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.SuperList = New System.Windows.Forms.CheckedListBox()
        Me.LbSupervise = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.RiskWeight = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LastAudit = New crm.DateLookup()
        Me.LevelList = New System.Windows.Forms.ComboBox()
        Me.ActList = New System.Windows.Forms.CheckedListBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComisSplit = New crm.NumberBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CboPrimaryRole = New System.Windows.Forms.ComboBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.LbOtherusers = New System.Windows.Forms.Label()
        Me.ChkAllowedUsersList = New System.Windows.Forms.CheckedListBox()
        Me.ViewTeamWork = New System.Windows.Forms.CheckBox()
        Me.ViewOwnWork = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TrainingAndCompetence1 = New crm.TrainingAndCompetence()
        Me.TabLogins = New System.Windows.Forms.TabPage()
        Me.UserLogin1 = New crm.UserLogin()
        Me.OK = New System.Windows.Forms.Button()
        Me.Bcancel = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.PanelSupervisor.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.RiskWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabLogins.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabLogins)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(8, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(687, 591)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.EstateAgentBranch)
        Me.TabPage1.Controls.Add(Me.EstateAgentBranchLabel)
        Me.TabPage1.Controls.Add(Me.Labelislocked)
        Me.TabPage1.Controls.Add(Me.Labelltxt)
        Me.TabPage1.Controls.Add(Me.BResetPassword)
        Me.TabPage1.Controls.Add(Me.NationalInsurance)
        Me.TabPage1.Controls.Add(Me.CopyAddress)
        Me.TabPage1.Controls.Add(Me.LabelNI)
        Me.TabPage1.Controls.Add(Me.txtFax)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.LeaveDate)
        Me.TabPage1.Controls.Add(Me.StartDate)
        Me.TabPage1.Controls.Add(Me.cboRegion)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.txtFSAno)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Branch)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Notes)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Address)
        Me.TabPage1.Controls.Add(Me.Password)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.UserName)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Mobile)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.WorkTel)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Email)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.lblBranchTeam)
        Me.TabPage1.Controls.Add(Me.JobTitle)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Surname)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Title)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Firstname)
        Me.TabPage1.Controls.Add(Me.NameLabel)
        Me.TabPage1.Controls.Add(Me.UsersCompanyName)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Disabled)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(679, 565)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Main Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'EstateAgentBranch
        '
        Me.EstateAgentBranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EstateAgentBranch.Location = New System.Drawing.Point(159, 475)
        Me.EstateAgentBranch.MaxDropDownItems = 12
        Me.EstateAgentBranch.Name = "EstateAgentBranch"
        Me.EstateAgentBranch.Size = New System.Drawing.Size(200, 21)
        Me.EstateAgentBranch.TabIndex = 60
        Me.EstateAgentBranch.Visible = False
        '
        'EstateAgentBranchLabel
        '
        Me.EstateAgentBranchLabel.Location = New System.Drawing.Point(16, 478)
        Me.EstateAgentBranchLabel.Name = "EstateAgentBranchLabel"
        Me.EstateAgentBranchLabel.Size = New System.Drawing.Size(137, 18)
        Me.EstateAgentBranchLabel.TabIndex = 61
        Me.EstateAgentBranchLabel.Text = "Default  Estate Agent"
        Me.EstateAgentBranchLabel.Visible = False
        '
        'Labelislocked
        '
        Me.Labelislocked.AutoSize = True
        Me.Labelislocked.Location = New System.Drawing.Point(389, 15)
        Me.Labelislocked.Name = "Labelislocked"
        Me.Labelislocked.Size = New System.Drawing.Size(0, 13)
        Me.Labelislocked.TabIndex = 59
        '
        'Labelltxt
        '
        Me.Labelltxt.AutoSize = True
        Me.Labelltxt.Location = New System.Drawing.Point(285, 15)
        Me.Labelltxt.Name = "Labelltxt"
        Me.Labelltxt.Size = New System.Drawing.Size(100, 13)
        Me.Labelltxt.TabIndex = 58
        Me.Labelltxt.Text = "Is Account Locked:"
        '
        'BResetPassword
        '
        Me.BResetPassword.Location = New System.Drawing.Point(284, 34)
        Me.BResetPassword.Name = "BResetPassword"
        Me.BResetPassword.Size = New System.Drawing.Size(101, 23)
        Me.BResetPassword.TabIndex = 2
        Me.BResetPassword.Text = "Reset Password"
        Me.BResetPassword.UseVisualStyleBackColor = True
        '
        'NationalInsurance
        '
        Me.NationalInsurance.Location = New System.Drawing.Point(159, 113)
        Me.NationalInsurance.MaxLength = 15
        Me.NationalInsurance.Name = "NationalInsurance"
        Me.NationalInsurance.Size = New System.Drawing.Size(131, 20)
        Me.NationalInsurance.TabIndex = 5
        Me.NationalInsurance.Visible = False
        '
        'CopyAddress
        '
        Me.CopyAddress.Location = New System.Drawing.Point(443, 177)
        Me.CopyAddress.Name = "CopyAddress"
        Me.CopyAddress.Size = New System.Drawing.Size(104, 23)
        Me.CopyAddress.TabIndex = 19
        Me.CopyAddress.Text = "Copy Address..."
        Me.CopyAddress.UseVisualStyleBackColor = True
        '
        'LabelNI
        '
        Me.LabelNI.AutoSize = True
        Me.LabelNI.Location = New System.Drawing.Point(16, 116)
        Me.LabelNI.Name = "LabelNI"
        Me.LabelNI.Size = New System.Drawing.Size(136, 13)
        Me.LabelNI.TabIndex = 53
        Me.LabelNI.Text = "National Insurance Number"
        Me.LabelNI.Visible = False
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(159, 354)
        Me.txtFax.MaxLength = 50
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(120, 20)
        Me.txtFax.TabIndex = 15
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(16, 358)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 16)
        Me.Label29.TabIndex = 52
        Me.Label29.Text = "Fax"
        '
        'LeaveDate
        '
        Me.LeaveDate.BackColor = System.Drawing.Color.Transparent
        Me.LeaveDate.DateString = ""
        Me.LeaveDate.DisplayTime = False
        Me.LeaveDate.DontAllowFutureDates = False
        Me.LeaveDate.FutureDate = False
        Me.LeaveDate.Location = New System.Drawing.Point(440, 378)
        Me.LeaveDate.Name = "LeaveDate"
        Me.LeaveDate.NotMoreThan12MonthsAgo = False
        Me.LeaveDate.Size = New System.Drawing.Size(136, 24)
        Me.LeaveDate.TabIndex = 21
        '
        'StartDate
        '
        Me.StartDate.BackColor = System.Drawing.Color.Transparent
        Me.StartDate.DateString = ""
        Me.StartDate.DisplayTime = False
        Me.StartDate.DontAllowFutureDates = False
        Me.StartDate.FutureDate = False
        Me.StartDate.Location = New System.Drawing.Point(159, 378)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.NotMoreThan12MonthsAgo = False
        Me.StartDate.Size = New System.Drawing.Size(133, 24)
        Me.StartDate.TabIndex = 16
        '
        'cboRegion
        '
        Me.cboRegion.Items.AddRange(New Object() {"North East/Yorkshire", "North West", "Midlands", "South West", "Home Counties/East Anglia", "South East", "London", "Scotland and Northern Ireland"})
        Me.cboRegion.Location = New System.Drawing.Point(159, 258)
        Me.cboRegion.MaxDropDownItems = 12
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(200, 21)
        Me.cboRegion.TabIndex = 11
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(16, 262)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 16)
        Me.Label28.TabIndex = 43
        Me.Label28.Text = "Region"
        '
        'txtFSAno
        '
        Me.txtFSAno.Location = New System.Drawing.Point(159, 88)
        Me.txtFSAno.MaxLength = 50
        Me.txtFSAno.Name = "txtFSAno"
        Me.txtFSAno.Size = New System.Drawing.Size(120, 20)
        Me.txtFSAno.TabIndex = 4
        Me.txtFSAno.Visible = False
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(16, 91)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 16)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "FSA No."
        Me.Label25.Visible = False
        '
        'Branch
        '
        Me.Branch.Location = New System.Drawing.Point(159, 234)
        Me.Branch.MaxDropDownItems = 12
        Me.Branch.Name = "Branch"
        Me.Branch.Size = New System.Drawing.Size(200, 21)
        Me.Branch.TabIndex = 10
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(16, 380)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 16)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "Date of employment"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(440, 210)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 16)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Notes"
        '
        'Notes
        '
        Me.Notes.Location = New System.Drawing.Point(443, 234)
        Me.Notes.Multiline = True
        Me.Notes.Name = "Notes"
        Me.Notes.Size = New System.Drawing.Size(200, 120)
        Me.Notes.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(346, 378)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 16)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Leaving Date"
        '
        'Address
        '
        Me.Address.Applicant = crmDBA.Applicant.App1
        Me.Address.Location = New System.Drawing.Point(435, 3)
        Me.Address.Name = "Address"
        Me.Address.PostCode = ""
        Me.Address.Size = New System.Drawing.Size(208, 168)
        Me.Address.TabIndex = 18
        Me.Address.Title = "Address"
        '
        'Password
        '
        Me.Password.Location = New System.Drawing.Point(159, 36)
        Me.Password.MaxLength = 15
        Me.Password.Name = "Password"
        Me.Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Password.Size = New System.Drawing.Size(120, 20)
        Me.Password.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 16)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Password"
        '
        'UserName
        '
        Me.UserName.Location = New System.Drawing.Point(159, 12)
        Me.UserName.MaxLength = 15
        Me.UserName.Name = "UserName"
        Me.UserName.Size = New System.Drawing.Size(120, 20)
        Me.UserName.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 16)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "User Name"
        '
        'Mobile
        '
        Me.Mobile.Location = New System.Drawing.Point(159, 330)
        Me.Mobile.MaxLength = 50
        Me.Mobile.Name = "Mobile"
        Me.Mobile.Size = New System.Drawing.Size(120, 20)
        Me.Mobile.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 334)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Mobile"
        '
        'WorkTel
        '
        Me.WorkTel.Location = New System.Drawing.Point(159, 306)
        Me.WorkTel.MaxLength = 50
        Me.WorkTel.Name = "WorkTel"
        Me.WorkTel.Size = New System.Drawing.Size(120, 20)
        Me.WorkTel.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 310)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 16)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Work Tel"
        '
        'Email
        '
        Me.Email.Location = New System.Drawing.Point(159, 282)
        Me.Email.MaxLength = 200
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(200, 20)
        Me.Email.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 286)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Email"
        '
        'lblBranchTeam
        '
        Me.lblBranchTeam.Location = New System.Drawing.Point(16, 238)
        Me.lblBranchTeam.Name = "lblBranchTeam"
        Me.lblBranchTeam.Size = New System.Drawing.Size(137, 16)
        Me.lblBranchTeam.TabIndex = 21
        Me.lblBranchTeam.Text = "Branch/Team"
        '
        'JobTitle
        '
        Me.JobTitle.Location = New System.Drawing.Point(159, 210)
        Me.JobTitle.MaxLength = 50
        Me.JobTitle.Name = "JobTitle"
        Me.JobTitle.Size = New System.Drawing.Size(200, 20)
        Me.JobTitle.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 214)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Job Title"
        '
        'Surname
        '
        Me.Surname.Location = New System.Drawing.Point(159, 186)
        Me.Surname.MaxLength = 50
        Me.Surname.Name = "Surname"
        Me.Surname.Size = New System.Drawing.Size(160, 20)
        Me.Surname.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Surname"
        '
        'Title
        '
        Me.Title.Items.AddRange(New Object() {"Mr", "Mrs", "Miss", "Ms"})
        Me.Title.Location = New System.Drawing.Point(159, 138)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(88, 21)
        Me.Title.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Title"
        '
        'Firstname
        '
        Me.Firstname.Location = New System.Drawing.Point(159, 162)
        Me.Firstname.MaxLength = 50
        Me.Firstname.Name = "Firstname"
        Me.Firstname.Size = New System.Drawing.Size(160, 20)
        Me.Firstname.TabIndex = 7
        '
        'NameLabel
        '
        Me.NameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.Location = New System.Drawing.Point(16, 166)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(88, 16)
        Me.NameLabel.TabIndex = 14
        Me.NameLabel.Text = "First Name"
        '
        'UsersCompanyName
        '
        Me.UsersCompanyName.Location = New System.Drawing.Point(159, 62)
        Me.UsersCompanyName.MaxLength = 50
        Me.UsersCompanyName.Name = "UsersCompanyName"
        Me.UsersCompanyName.Size = New System.Drawing.Size(200, 20)
        Me.UsersCompanyName.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company Name"
        '
        'Disabled
        '
        Me.Disabled.Location = New System.Drawing.Point(159, 410)
        Me.Disabled.Name = "Disabled"
        Me.Disabled.Size = New System.Drawing.Size(104, 21)
        Me.Disabled.TabIndex = 17
        Me.Disabled.Text = "Disable log on"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PanelSupervisor)
        Me.TabPage2.Controls.Add(Me.AdvisorCheck)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.LbSecondaryRole)
        Me.TabPage2.Controls.Add(Me.CkbSystemAdministrator)
        Me.TabPage2.Controls.Add(Me.LbPrimaryRole)
        Me.TabPage2.Controls.Add(Me.ckbComplianceOfficeSupervisor)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.CboPrimaryRole)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(679, 565)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Roles"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PanelSupervisor
        '
        Me.PanelSupervisor.Controls.Add(Me.LbSupervisor)
        Me.PanelSupervisor.Controls.Add(Me.CboSupervisor)
        Me.PanelSupervisor.Location = New System.Drawing.Point(19, 529)
        Me.PanelSupervisor.Name = "PanelSupervisor"
        Me.PanelSupervisor.Size = New System.Drawing.Size(415, 24)
        Me.PanelSupervisor.TabIndex = 24
        '
        'LbSupervisor
        '
        Me.LbSupervisor.AutoSize = True
        Me.LbSupervisor.Location = New System.Drawing.Point(3, 6)
        Me.LbSupervisor.Name = "LbSupervisor"
        Me.LbSupervisor.Size = New System.Drawing.Size(57, 13)
        Me.LbSupervisor.TabIndex = 23
        Me.LbSupervisor.Text = "Supervisor"
        '
        'CboSupervisor
        '
        Me.CboSupervisor.FormattingEnabled = True
        Me.CboSupervisor.Location = New System.Drawing.Point(75, 3)
        Me.CboSupervisor.Name = "CboSupervisor"
        Me.CboSupervisor.Size = New System.Drawing.Size(190, 21)
        Me.CboSupervisor.TabIndex = 0
        '
        'AdvisorCheck
        '
        Me.AdvisorCheck.Location = New System.Drawing.Point(19, 39)
        Me.AdvisorCheck.Name = "AdvisorCheck"
        Me.AdvisorCheck.Size = New System.Drawing.Size(120, 16)
        Me.AdvisorCheck.TabIndex = 0
        Me.AdvisorCheck.Text = "User is an Advisor"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CanViewReports)
        Me.GroupBox2.Controls.Add(Me.CanViewAdHocReports)
        Me.GroupBox2.Controls.Add(Me.CanAttachDocsWhenReadOnly)
        Me.GroupBox2.Controls.Add(Me.CanReassignWork)
        Me.GroupBox2.Controls.Add(Me.CkCanEditNetworkControlTemplate)
        Me.GroupBox2.Controls.Add(Me.CanEditContactsAfterCreation)
        Me.GroupBox2.Controls.Add(Me.CanEditCaseAccounts)
        Me.GroupBox2.Controls.Add(Me.CkBIsReadonly)
        Me.GroupBox2.Controls.Add(Me.ChkCanAddTemplates)
        Me.GroupBox2.Controls.Add(Me.EditSysSettings)
        Me.GroupBox2.Controls.Add(Me.EditUsers)
        Me.GroupBox2.Controls.Add(Me.EditCompliance)
        Me.GroupBox2.Controls.Add(Me.ChkUserCanEditProductDetailsAfterApplicationDateIsEntered)
        Me.GroupBox2.Controls.Add(Me.EditCommissions)
        Me.GroupBox2.Controls.Add(Me.chkIntroducerRole)
        Me.GroupBox2.Controls.Add(Me.CanDelete)
        Me.GroupBox2.Controls.Add(Me.SubmitReturns)
        Me.GroupBox2.Controls.Add(Me.chkViewClosedClient)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 281)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(645, 242)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Restrictions"
        '
        'CanViewReports
        '
        Me.CanViewReports.AutoSize = True
        Me.CanViewReports.Checked = True
        Me.CanViewReports.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CanViewReports.Location = New System.Drawing.Point(309, 206)
        Me.CanViewReports.Name = "CanViewReports"
        Me.CanViewReports.Size = New System.Drawing.Size(124, 17)
        Me.CanViewReports.TabIndex = 17
        Me.CanViewReports.Text = "User can use reports"
        Me.CanViewReports.UseVisualStyleBackColor = True
        '
        'CanViewAdHocReports
        '
        Me.CanViewAdHocReports.AutoSize = True
        Me.CanViewAdHocReports.Checked = True
        Me.CanViewAdHocReports.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CanViewAdHocReports.Location = New System.Drawing.Point(309, 183)
        Me.CanViewAdHocReports.Name = "CanViewAdHocReports"
        Me.CanViewAdHocReports.Size = New System.Drawing.Size(160, 17)
        Me.CanViewAdHocReports.TabIndex = 16
        Me.CanViewAdHocReports.Text = "User can use ad-hoc reports"
        Me.CanViewAdHocReports.UseVisualStyleBackColor = True
        '
        'CanAttachDocsWhenReadOnly
        '
        Me.CanAttachDocsWhenReadOnly.AutoSize = True
        Me.CanAttachDocsWhenReadOnly.Location = New System.Drawing.Point(309, 160)
        Me.CanAttachDocsWhenReadOnly.Name = "CanAttachDocsWhenReadOnly"
        Me.CanAttachDocsWhenReadOnly.Size = New System.Drawing.Size(291, 17)
        Me.CanAttachDocsWhenReadOnly.TabIndex = 15
        Me.CanAttachDocsWhenReadOnly.Text = "User can attach documents when client data is readonly"
        Me.CanAttachDocsWhenReadOnly.UseVisualStyleBackColor = True
        '
        'CanReassignWork
        '
        Me.CanReassignWork.AutoSize = True
        Me.CanReassignWork.Checked = True
        Me.CanReassignWork.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CanReassignWork.Location = New System.Drawing.Point(8, 183)
        Me.CanReassignWork.Name = "CanReassignWork"
        Me.CanReassignWork.Size = New System.Drawing.Size(137, 17)
        Me.CanReassignWork.TabIndex = 7
        Me.CanReassignWork.Text = "User can reassign work"
        Me.CanReassignWork.UseVisualStyleBackColor = True
        '
        'CkCanEditNetworkControlTemplate
        '
        Me.CkCanEditNetworkControlTemplate.AutoSize = True
        Me.CkCanEditNetworkControlTemplate.Location = New System.Drawing.Point(8, 88)
        Me.CkCanEditNetworkControlTemplate.Name = "CkCanEditNetworkControlTemplate"
        Me.CkCanEditNetworkControlTemplate.Size = New System.Drawing.Size(284, 17)
        Me.CkCanEditNetworkControlTemplate.TabIndex = 3
        Me.CkCanEditNetworkControlTemplate.Text = "User can view / edit / add  network control templates  "
        Me.CkCanEditNetworkControlTemplate.UseVisualStyleBackColor = True
        Me.CkCanEditNetworkControlTemplate.Visible = False
        '
        'CanEditContactsAfterCreation
        '
        Me.CanEditContactsAfterCreation.AutoSize = True
        Me.CanEditContactsAfterCreation.Checked = True
        Me.CanEditContactsAfterCreation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CanEditContactsAfterCreation.Location = New System.Drawing.Point(8, 160)
        Me.CanEditContactsAfterCreation.Name = "CanEditContactsAfterCreation"
        Me.CanEditContactsAfterCreation.Size = New System.Drawing.Size(198, 17)
        Me.CanEditContactsAfterCreation.TabIndex = 6
        Me.CanEditContactsAfterCreation.Text = "User can edit contacts after creation"
        Me.CanEditContactsAfterCreation.UseVisualStyleBackColor = True
        '
        'CanEditCaseAccounts
        '
        Me.CanEditCaseAccounts.AutoSize = True
        Me.CanEditCaseAccounts.Checked = True
        Me.CanEditCaseAccounts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CanEditCaseAccounts.Location = New System.Drawing.Point(309, 137)
        Me.CanEditCaseAccounts.Name = "CanEditCaseAccounts"
        Me.CanEditCaseAccounts.Size = New System.Drawing.Size(162, 17)
        Me.CanEditCaseAccounts.TabIndex = 14
        Me.CanEditCaseAccounts.Text = "User can edit case accounts"
        Me.CanEditCaseAccounts.UseVisualStyleBackColor = True
        '
        'CkBIsReadonly
        '
        Me.CkBIsReadonly.AutoSize = True
        Me.CkBIsReadonly.Location = New System.Drawing.Point(8, 206)
        Me.CkBIsReadonly.Name = "CkBIsReadonly"
        Me.CkBIsReadonly.Size = New System.Drawing.Size(136, 17)
        Me.CkBIsReadonly.TabIndex = 8
        Me.CkBIsReadonly.Text = "Client Data is Readonly"
        Me.CkBIsReadonly.UseVisualStyleBackColor = True
        '
        'ChkCanAddTemplates
        '
        Me.ChkCanAddTemplates.AutoSize = True
        Me.ChkCanAddTemplates.Location = New System.Drawing.Point(8, 65)
        Me.ChkCanAddTemplates.Name = "ChkCanAddTemplates"
        Me.ChkCanAddTemplates.Size = New System.Drawing.Size(225, 17)
        Me.ChkCanAddTemplates.TabIndex = 2
        Me.ChkCanAddTemplates.Text = "User can view / edit / add letter templates"
        Me.ChkCanAddTemplates.UseVisualStyleBackColor = True
        '
        'EditSysSettings
        '
        Me.EditSysSettings.Location = New System.Drawing.Point(8, 19)
        Me.EditSysSettings.Name = "EditSysSettings"
        Me.EditSysSettings.Size = New System.Drawing.Size(248, 17)
        Me.EditSysSettings.TabIndex = 0
        Me.EditSysSettings.Text = "User can edit system settings"
        '
        'EditUsers
        '
        Me.EditUsers.Location = New System.Drawing.Point(8, 42)
        Me.EditUsers.Name = "EditUsers"
        Me.EditUsers.Size = New System.Drawing.Size(248, 17)
        Me.EditUsers.TabIndex = 1
        Me.EditUsers.Text = "User can view / edit / add users"
        '
        'EditCompliance
        '
        Me.EditCompliance.Location = New System.Drawing.Point(309, 111)
        Me.EditCompliance.Name = "EditCompliance"
        Me.EditCompliance.Size = New System.Drawing.Size(248, 24)
        Me.EditCompliance.TabIndex = 13
        Me.EditCompliance.Text = "User is a compliance officer"
        '
        'ChkUserCanEditProductDetailsAfterApplicationDateIsEntered
        '
        Me.ChkUserCanEditProductDetailsAfterApplicationDateIsEntered.AutoSize = True
        Me.ChkUserCanEditProductDetailsAfterApplicationDateIsEntered.Location = New System.Drawing.Point(309, 91)
        Me.ChkUserCanEditProductDetailsAfterApplicationDateIsEntered.Name = "ChkUserCanEditProductDetailsAfterApplicationDateIsEntered"
        Me.ChkUserCanEditProductDetailsAfterApplicationDateIsEntered.Size = New System.Drawing.Size(315, 17)
        Me.ChkUserCanEditProductDetailsAfterApplicationDateIsEntered.TabIndex = 12
        Me.ChkUserCanEditProductDetailsAfterApplicationDateIsEntered.Text = "User can edit product details after application date is entered."
        Me.ChkUserCanEditProductDetailsAfterApplicationDateIsEntered.UseVisualStyleBackColor = True
        '
        'EditCommissions
        '
        Me.EditCommissions.Location = New System.Drawing.Point(8, 134)
        Me.EditCommissions.Name = "EditCommissions"
        Me.EditCommissions.Size = New System.Drawing.Size(248, 20)
        Me.EditCommissions.TabIndex = 5
        Me.EditCommissions.Text = "User can enter commission management"
        '
        'chkIntroducerRole
        '
        Me.chkIntroducerRole.Location = New System.Drawing.Point(309, 65)
        Me.chkIntroducerRole.Name = "chkIntroducerRole"
        Me.chkIntroducerRole.Size = New System.Drawing.Size(208, 20)
        Me.chkIntroducerRole.TabIndex = 11
        Me.chkIntroducerRole.Text = "Can edit introducer records"
        '
        'CanDelete
        '
        Me.CanDelete.Location = New System.Drawing.Point(8, 111)
        Me.CanDelete.Name = "CanDelete"
        Me.CanDelete.Size = New System.Drawing.Size(248, 17)
        Me.CanDelete.TabIndex = 4
        Me.CanDelete.Text = "User can delete information"
        '
        'SubmitReturns
        '
        Me.SubmitReturns.Enabled = False
        Me.SubmitReturns.Location = New System.Drawing.Point(309, 19)
        Me.SubmitReturns.Name = "SubmitReturns"
        Me.SubmitReturns.Size = New System.Drawing.Size(256, 20)
        Me.SubmitReturns.TabIndex = 9
        Me.SubmitReturns.Text = "User can submit electronic regulatory returns"
        Me.SubmitReturns.Visible = False
        '
        'chkViewClosedClient
        '
        Me.chkViewClosedClient.Location = New System.Drawing.Point(309, 45)
        Me.chkViewClosedClient.Name = "chkViewClosedClient"
        Me.chkViewClosedClient.Size = New System.Drawing.Size(208, 17)
        Me.chkViewClosedClient.TabIndex = 10
        Me.chkViewClosedClient.Text = "User can view closed clients"
        '
        'LbSecondaryRole
        '
        Me.LbSecondaryRole.AutoSize = True
        Me.LbSecondaryRole.Location = New System.Drawing.Point(252, 15)
        Me.LbSecondaryRole.Name = "LbSecondaryRole"
        Me.LbSecondaryRole.Size = New System.Drawing.Size(83, 13)
        Me.LbSecondaryRole.TabIndex = 17
        Me.LbSecondaryRole.Text = "Secondary Role"
        Me.LbSecondaryRole.Visible = False
        '
        'CkbSystemAdministrator
        '
        Me.CkbSystemAdministrator.AutoSize = True
        Me.CkbSystemAdministrator.Location = New System.Drawing.Point(541, 14)
        Me.CkbSystemAdministrator.Name = "CkbSystemAdministrator"
        Me.CkbSystemAdministrator.Size = New System.Drawing.Size(123, 17)
        Me.CkbSystemAdministrator.TabIndex = 2
        Me.CkbSystemAdministrator.Text = "System Administrator"
        Me.CkbSystemAdministrator.UseVisualStyleBackColor = True
        Me.CkbSystemAdministrator.Visible = False
        '
        'LbPrimaryRole
        '
        Me.LbPrimaryRole.AutoSize = True
        Me.LbPrimaryRole.Location = New System.Drawing.Point(8, 15)
        Me.LbPrimaryRole.Name = "LbPrimaryRole"
        Me.LbPrimaryRole.Size = New System.Drawing.Size(66, 13)
        Me.LbPrimaryRole.TabIndex = 14
        Me.LbPrimaryRole.Text = "Primary Role"
        Me.LbPrimaryRole.Visible = False
        '
        'ckbComplianceOfficeSupervisor
        '
        Me.ckbComplianceOfficeSupervisor.AutoSize = True
        Me.ckbComplianceOfficeSupervisor.Location = New System.Drawing.Point(341, 14)
        Me.ckbComplianceOfficeSupervisor.Name = "ckbComplianceOfficeSupervisor"
        Me.ckbComplianceOfficeSupervisor.Size = New System.Drawing.Size(170, 17)
        Me.ckbComplianceOfficeSupervisor.TabIndex = 1
        Me.ckbComplianceOfficeSupervisor.Text = "Compliance Officer/Supervisor"
        Me.ckbComplianceOfficeSupervisor.UseVisualStyleBackColor = True
        Me.ckbComplianceOfficeSupervisor.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboCommSplitOf)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TextBoxCommissionFlatFee)
        Me.GroupBox1.Controls.Add(Me.txtCheckNext)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtMortCheck)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.cboCompliaceOff)
        Me.GroupBox1.Controls.Add(Me.cboAdminis)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.SuperList)
        Me.GroupBox1.Controls.Add(Me.LbSupervise)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.RiskWeight)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.LastAudit)
        Me.GroupBox1.Controls.Add(Me.LevelList)
        Me.GroupBox1.Controls.Add(Me.ActList)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.ComisSplit)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(645, 225)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'cboCommSplitOf
        '
        Me.cboCommSplitOf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCommSplitOf.FormattingEnabled = True
        Me.cboCommSplitOf.Items.AddRange(New Object() {"Net", "Gross"})
        Me.cboCommSplitOf.Location = New System.Drawing.Point(206, 52)
        Me.cboCommSplitOf.Name = "cboCommSplitOf"
        Me.cboCommSplitOf.Size = New System.Drawing.Size(68, 21)
        Me.cboCommSplitOf.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(290, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "or £"
        '
        'TextBoxCommissionFlatFee
        '
        Me.TextBoxCommissionFlatFee.DecimalPlaces = 2
        Me.TextBoxCommissionFlatFee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxCommissionFlatFee.Location = New System.Drawing.Point(321, 52)
        Me.TextBoxCommissionFlatFee.MaxLength = 8
        Me.TextBoxCommissionFlatFee.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TextBoxCommissionFlatFee.Name = "TextBoxCommissionFlatFee"
        Me.TextBoxCommissionFlatFee.Readonly = False
        Me.TextBoxCommissionFlatFee.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxCommissionFlatFee.TabIndex = 2
        Me.TextBoxCommissionFlatFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxCommissionFlatFee.Value = Nothing
        '
        'txtCheckNext
        '
        Me.txtCheckNext.Location = New System.Drawing.Point(309, 161)
        Me.txtCheckNext.MaxLength = 3
        Me.txtCheckNext.Name = "txtCheckNext"
        Me.txtCheckNext.Size = New System.Drawing.Size(48, 20)
        Me.txtCheckNext.TabIndex = 7
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(214, 165)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 16)
        Me.Label27.TabIndex = 24
        Me.Label27.Text = "Check the next"
        '
        'txtMortCheck
        '
        Me.txtMortCheck.Location = New System.Drawing.Point(152, 161)
        Me.txtMortCheck.MaxLength = 3
        Me.txtMortCheck.Name = "txtMortCheck"
        Me.txtMortCheck.Size = New System.Drawing.Size(48, 20)
        Me.txtMortCheck.TabIndex = 6
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 165)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(136, 16)
        Me.Label26.TabIndex = 22
        Me.Label26.Text = "File Check all cases%"
        '
        'cboCompliaceOff
        '
        Me.cboCompliaceOff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCompliaceOff.Items.AddRange(New Object() {""})
        Me.cboCompliaceOff.Location = New System.Drawing.Point(152, 131)
        Me.cboCompliaceOff.Name = "cboCompliaceOff"
        Me.cboCompliaceOff.Size = New System.Drawing.Size(152, 21)
        Me.cboCompliaceOff.TabIndex = 5
        '
        'cboAdminis
        '
        Me.cboAdminis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdminis.Items.AddRange(New Object() {""})
        Me.cboAdminis.Location = New System.Drawing.Point(152, 78)
        Me.cboAdminis.Name = "cboAdminis"
        Me.cboAdminis.Size = New System.Drawing.Size(152, 21)
        Me.cboAdminis.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 136)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 16)
        Me.Label24.TabIndex = 19
        Me.Label24.Text = "Compliance Officer"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 83)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 16)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "Administrator"
        '
        'SuperList
        '
        Me.SuperList.CheckOnClick = True
        Me.SuperList.Items.AddRange(New Object() {"Insurance", "Investments", "Lifetime", "Mortgages"})
        Me.SuperList.Location = New System.Drawing.Point(411, 136)
        Me.SuperList.Name = "SuperList"
        Me.SuperList.Size = New System.Drawing.Size(224, 79)
        Me.SuperList.Sorted = True
        Me.SuperList.TabIndex = 10
        '
        'LbSupervise
        '
        Me.LbSupervise.Location = New System.Drawing.Point(408, 117)
        Me.LbSupervise.Name = "LbSupervise"
        Me.LbSupervise.Size = New System.Drawing.Size(176, 16)
        Me.LbSupervise.TabIndex = 16
        Me.LbSupervise.Text = "Supervises on"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(214, 109)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(128, 16)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "(0=Low Risk,  50=High)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'RiskWeight
        '
        Me.RiskWeight.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.RiskWeight.Location = New System.Drawing.Point(152, 105)
        Me.RiskWeight.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.RiskWeight.Name = "RiskWeight"
        Me.RiskWeight.Size = New System.Drawing.Size(48, 20)
        Me.RiskWeight.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 109)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(136, 16)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Supervisors risk weighting"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'LastAudit
        '
        Me.LastAudit.BackColor = System.Drawing.Color.Transparent
        Me.LastAudit.DateString = ""
        Me.LastAudit.DisplayTime = False
        Me.LastAudit.DontAllowFutureDates = False
        Me.LastAudit.FutureDate = False
        Me.LastAudit.Location = New System.Drawing.Point(150, 187)
        Me.LastAudit.Name = "LastAudit"
        Me.LastAudit.NotMoreThan12MonthsAgo = False
        Me.LastAudit.Size = New System.Drawing.Size(192, 24)
        Me.LastAudit.TabIndex = 8
        '
        'LevelList
        '
        Me.LevelList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LevelList.Items.AddRange(New Object() {"Trainee", "Qualified Non Competent", "Qualified Competent Adviser", "", "Unqualified Competent Adviser"})
        Me.LevelList.Location = New System.Drawing.Point(56, 24)
        Me.LevelList.Name = "LevelList"
        Me.LevelList.Size = New System.Drawing.Size(192, 21)
        Me.LevelList.TabIndex = 0
        '
        'ActList
        '
        Me.ActList.CheckOnClick = True
        Me.ActList.Items.AddRange(New Object() {"Insurance", "Investments", "Lifetime", "Mortgages"})
        Me.ActList.Location = New System.Drawing.Point(411, 35)
        Me.ActList.Name = "ActList"
        Me.ActList.Size = New System.Drawing.Size(224, 79)
        Me.ActList.Sorted = True
        Me.ActList.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(408, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(176, 16)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Authorised regulated activities "
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 189)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(134, 22)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Last Audit "
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(144, 16)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Level"
        '
        'ComisSplit
        '
        Me.ComisSplit.DecimalPlaces = 2
        Me.ComisSplit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComisSplit.Location = New System.Drawing.Point(152, 52)
        Me.ComisSplit.MaxLength = 5
        Me.ComisSplit.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ComisSplit.Name = "ComisSplit"
        Me.ComisSplit.Readonly = False
        Me.ComisSplit.Size = New System.Drawing.Size(48, 20)
        Me.ComisSplit.TabIndex = 1
        Me.ComisSplit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ComisSplit.Value = Nothing
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 16)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Default commission Split %"
        '
        'CboPrimaryRole
        '
        Me.CboPrimaryRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboPrimaryRole.FormattingEnabled = True
        Me.CboPrimaryRole.Items.AddRange(New Object() {"Principal", "Advisor", "Trainee Advisor", "Administrator", "Other", "Sesame Employee"})
        Me.CboPrimaryRole.Location = New System.Drawing.Point(80, 12)
        Me.CboPrimaryRole.Name = "CboPrimaryRole"
        Me.CboPrimaryRole.Size = New System.Drawing.Size(161, 21)
        Me.CboPrimaryRole.TabIndex = 0
        Me.CboPrimaryRole.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.LbOtherusers)
        Me.TabPage4.Controls.Add(Me.ChkAllowedUsersList)
        Me.TabPage4.Controls.Add(Me.ViewTeamWork)
        Me.TabPage4.Controls.Add(Me.ViewOwnWork)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(679, 565)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "Permissions"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'LbOtherusers
        '
        Me.LbOtherusers.AutoSize = True
        Me.LbOtherusers.Location = New System.Drawing.Point(14, 74)
        Me.LbOtherusers.Name = "LbOtherusers"
        Me.LbOtherusers.Size = New System.Drawing.Size(250, 13)
        Me.LbOtherusers.TabIndex = 27
        Me.LbOtherusers.Text = "Other users granted access to view this users work "
        '
        'ChkAllowedUsersList
        '
        Me.ChkAllowedUsersList.FormattingEnabled = True
        Me.ChkAllowedUsersList.Location = New System.Drawing.Point(11, 93)
        Me.ChkAllowedUsersList.MultiColumn = True
        Me.ChkAllowedUsersList.Name = "ChkAllowedUsersList"
        Me.ChkAllowedUsersList.Size = New System.Drawing.Size(656, 379)
        Me.ChkAllowedUsersList.TabIndex = 26
        '
        'ViewTeamWork
        '
        Me.ViewTeamWork.Location = New System.Drawing.Point(17, 41)
        Me.ViewTeamWork.Name = "ViewTeamWork"
        Me.ViewTeamWork.Size = New System.Drawing.Size(484, 20)
        Me.ViewTeamWork.TabIndex = 25
        Me.ViewTeamWork.Text = "User can only view their own Branch/Team work"
        '
        'ViewOwnWork
        '
        Me.ViewOwnWork.Location = New System.Drawing.Point(17, 17)
        Me.ViewOwnWork.Name = "ViewOwnWork"
        Me.ViewOwnWork.Size = New System.Drawing.Size(208, 17)
        Me.ViewOwnWork.TabIndex = 24
        Me.ViewOwnWork.Text = "User can only view their own work"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TrainingAndCompetence1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(679, 565)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Training & Competence "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TrainingAndCompetence1
        '
        Me.TrainingAndCompetence1.Location = New System.Drawing.Point(16, 8)
        Me.TrainingAndCompetence1.Name = "TrainingAndCompetence1"
        Me.TrainingAndCompetence1.Size = New System.Drawing.Size(564, 327)
        Me.TrainingAndCompetence1.TabIndex = 7
        '
        'TabLogins
        '
        Me.TabLogins.Controls.Add(Me.UserLogin1)
        Me.TabLogins.Location = New System.Drawing.Point(4, 22)
        Me.TabLogins.Name = "TabLogins"
        Me.TabLogins.Size = New System.Drawing.Size(679, 565)
        Me.TabLogins.TabIndex = 3
        Me.TabLogins.Text = "Logins"
        Me.TabLogins.UseVisualStyleBackColor = True
        '
        'UserLogin1
        '
        Me.UserLogin1.Location = New System.Drawing.Point(16, 16)
        Me.UserLogin1.Name = "UserLogin1"
        Me.UserLogin1.Size = New System.Drawing.Size(557, 318)
        Me.UserLogin1.TabIndex = 7
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(513, 613)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(88, 24)
        Me.OK.TabIndex = 1
        Me.OK.Text = "OK"
        '
        'Bcancel
        '
        Me.Bcancel.CausesValidation = False
        Me.Bcancel.Location = New System.Drawing.Point(607, 613)
        Me.Bcancel.Name = "Bcancel"
        Me.Bcancel.Size = New System.Drawing.Size(88, 24)
        Me.Bcancel.TabIndex = 2
        Me.Bcancel.Text = "Cancel"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(402, 527)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Supervisor"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(389, 15)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 13)
        Me.Label31.TabIndex = 59
        Me.Label31.Text = "Label31"
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Notes"
        Me.DataGridTextBoxColumn4.MappingName = "Notes"
        Me.DataGridTextBoxColumn4.NullText = ""
        Me.DataGridTextBoxColumn4.Width = 300
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = "dd/MM/yyyy"
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Date"
        Me.DataGridTextBoxColumn3.MappingName = "Event_Date"
        Me.DataGridTextBoxColumn3.Width = 75
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Event Type"
        Me.DataGridTextBoxColumn2.MappingName = "Event_Type"
        Me.DataGridTextBoxColumn2.Width = 170
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.MappingName = "UID"
        Me.DataGridTextBoxColumn1.Width = 0
        '
        'UserDetails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(707, 649)
        Me.ControlBox = False
        Me.Controls.Add(Me.Bcancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UserDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Details"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.PanelSupervisor.ResumeLayout(False)
        Me.PanelSupervisor.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.RiskWeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabLogins.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCommissionFlatFee As crm.NumberBox
    Friend WithEvents cboCommSplitOf As System.Windows.Forms.ComboBox
    Friend WithEvents TrainingAndCompetence1 As crm.TrainingAndCompetence
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents CanViewReports As System.Windows.Forms.CheckBox
    Friend WithEvents CanViewAdHocReports As System.Windows.Forms.CheckBox
    Friend WithEvents EstateAgentBranch As System.Windows.Forms.ComboBox
    Friend WithEvents EstateAgentBranchLabel As System.Windows.Forms.Label
End Class
