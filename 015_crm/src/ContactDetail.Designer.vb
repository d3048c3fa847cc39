Partial Class ContactDetail
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Contact_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CompName As System.Windows.Forms.TextBox
    Friend WithEvents Tel As System.Windows.Forms.TextBox
    Friend WithEvents Fax As System.Windows.Forms.TextBox
    Friend WithEvents Email As System.Windows.Forms.TextBox
    Friend WithEvents Mobile As System.Windows.Forms.TextBox
    Friend WithEvents Web As System.Windows.Forms.TextBox
    Friend WithEvents Address As crm.Address
    Friend WithEvents Notes As System.Windows.Forms.TextBox
    Friend WithEvents Intro As System.Windows.Forms.CheckBox
    Friend WithEvents TypeList As System.Windows.Forms.ComboBox
    Friend WithEvents LabelType As System.Windows.Forms.Label
    Friend WithEvents LinkWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents Commission As System.Windows.Forms.TextBox
    Friend WithEvents CommisLabel As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Username As System.Windows.Forms.TextBox
    Friend WithEvents Password As System.Windows.Forms.TextBox
    Friend WithEvents EmailLink As System.Windows.Forms.Button
    Friend WithEvents InsertEmailA As System.Windows.Forms.LinkLabel
    Friend WithEvents txtCashValue As System.Windows.Forms.TextBox
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents Branch As System.Windows.Forms.ComboBox
    Friend WithEvents lblBranchTeamRestrict As System.Windows.Forms.Label
    Friend WithEvents lblBranchTeam As System.Windows.Forms.Label
    Friend WithEvents BranchName As System.Windows.Forms.TextBox
    Friend WithEvents IntroducerCategory As System.Windows.Forms.ComboBox
    Friend WithEvents IntroducerCategoryLabel As System.Windows.Forms.Label
    Friend WithEvents CommisAmountLabel As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblContactReference As System.Windows.Forms.Label
    Friend WithEvents txtContactReference As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents IntroducerFields As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Contact_Name = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CompName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Tel = New System.Windows.Forms.TextBox
        Me.Fax = New System.Windows.Forms.TextBox
        Me.Email = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Mobile = New System.Windows.Forms.TextBox
        Me.Web = New System.Windows.Forms.TextBox
        Me.Notes = New System.Windows.Forms.TextBox
        Me.Intro = New System.Windows.Forms.CheckBox
        Me.OKButton = New System.Windows.Forms.Button
        Me.TypeList = New System.Windows.Forms.ComboBox
        Me.LabelType = New System.Windows.Forms.Label
        Me.LinkWeb = New System.Windows.Forms.LinkLabel
        Me.CommisLabel = New System.Windows.Forms.Label
        Me.Commission = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.lblContactReference = New System.Windows.Forms.Label
        Me.txtContactReference = New System.Windows.Forms.TextBox
        Me.IntroducerFields = New System.Windows.Forms.Panel
        Me.IntroducerCategoryLabel = New System.Windows.Forms.Label
        Me.IntroducerCategory = New System.Windows.Forms.ComboBox
        Me.CommisAmountLabel = New System.Windows.Forms.Label
        Me.txtCashValue = New System.Windows.Forms.TextBox
        Me.BranchName = New System.Windows.Forms.TextBox
        Me.lblBranchTeam = New System.Windows.Forms.Label
        Me.Branch = New System.Windows.Forms.ComboBox
        Me.lblBranchTeamRestrict = New System.Windows.Forms.Label
        Me.Address = New crm.Address
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.InsertEmailA = New System.Windows.Forms.LinkLabel
        Me.EmailLink = New System.Windows.Forms.Button
        Me.Password = New System.Windows.Forms.TextBox
        Me.Username = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.CancelBtn = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.IntroducerFields.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Contact Name"
        '
        'Contact_Name
        '
        Me.Contact_Name.Location = New System.Drawing.Point(104, 40)
        Me.Contact_Name.MaxLength = 100
        Me.Contact_Name.Name = "Contact_Name"
        Me.Contact_Name.Size = New System.Drawing.Size(176, 20)
        Me.Contact_Name.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Company Name"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(320, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Tel No."
        '
        'CompName
        '
        Me.CompName.Location = New System.Drawing.Point(104, 64)
        Me.CompName.MaxLength = 50
        Me.CompName.Name = "CompName"
        Me.CompName.Size = New System.Drawing.Size(176, 20)
        Me.CompName.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(320, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Fax"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(320, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Email"
        '
        'Tel
        '
        Me.Tel.Location = New System.Drawing.Point(408, 40)
        Me.Tel.MaxLength = 35
        Me.Tel.Name = "Tel"
        Me.Tel.Size = New System.Drawing.Size(176, 20)
        Me.Tel.TabIndex = 14
        '
        'Fax
        '
        Me.Fax.Location = New System.Drawing.Point(408, 64)
        Me.Fax.MaxLength = 35
        Me.Fax.Name = "Fax"
        Me.Fax.Size = New System.Drawing.Size(176, 20)
        Me.Fax.TabIndex = 16
        '
        'Email
        '
        Me.Email.Location = New System.Drawing.Point(408, 88)
        Me.Email.MaxLength = 50
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(176, 20)
        Me.Email.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(320, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Mobile"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 363)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 16)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Notes"
        '
        'Mobile
        '
        Me.Mobile.Location = New System.Drawing.Point(408, 112)
        Me.Mobile.MaxLength = 50
        Me.Mobile.Name = "Mobile"
        Me.Mobile.Size = New System.Drawing.Size(176, 20)
        Me.Mobile.TabIndex = 20
        '
        'Web
        '
        Me.Web.Location = New System.Drawing.Point(408, 136)
        Me.Web.MaxLength = 50
        Me.Web.Name = "Web"
        Me.Web.Size = New System.Drawing.Size(176, 20)
        Me.Web.TabIndex = 22
        '
        'Notes
        '
        Me.Notes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Notes.Location = New System.Drawing.Point(16, 379)
        Me.Notes.MaxLength = 0
        Me.Notes.Multiline = True
        Me.Notes.Name = "Notes"
        Me.Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Notes.Size = New System.Drawing.Size(616, 140)
        Me.Notes.TabIndex = 28
        '
        'Intro
        '
        Me.Intro.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Intro.Location = New System.Drawing.Point(408, 168)
        Me.Intro.Name = "Intro"
        Me.Intro.Size = New System.Drawing.Size(176, 16)
        Me.Intro.TabIndex = 23
        Me.Intro.Text = "Introducer"
        '
        'OKButton
        '
        Me.OKButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKButton.Enabled = False
        Me.OKButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OKButton.Location = New System.Drawing.Point(466, 579)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(96, 24)
        Me.OKButton.TabIndex = 2
        Me.OKButton.Text = "OK"
        '
        'TypeList
        '
        Me.TypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeList.Items.AddRange(New Object() {"Estate Agent", "Surveyor", "Solicitor", "Accountant", "Introducer", "Provider", "Packager"})
        Me.TypeList.Location = New System.Drawing.Point(104, 16)
        Me.TypeList.Name = "TypeList"
        Me.TypeList.Size = New System.Drawing.Size(168, 21)
        Me.TypeList.TabIndex = 1
        Me.TypeList.Visible = False
        '
        'LabelType
        '
        Me.LabelType.Location = New System.Drawing.Point(16, 16)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.Size = New System.Drawing.Size(80, 16)
        Me.LabelType.TabIndex = 0
        Me.LabelType.Text = "Type"
        Me.LabelType.Visible = False
        '
        'LinkWeb
        '
        Me.LinkWeb.Location = New System.Drawing.Point(320, 136)
        Me.LinkWeb.Name = "LinkWeb"
        Me.LinkWeb.Size = New System.Drawing.Size(56, 16)
        Me.LinkWeb.TabIndex = 21
        Me.LinkWeb.TabStop = True
        Me.LinkWeb.Text = "Web Site"
        '
        'CommisLabel
        '
        Me.CommisLabel.Location = New System.Drawing.Point(8, 64)
        Me.CommisLabel.Name = "CommisLabel"
        Me.CommisLabel.Size = New System.Drawing.Size(112, 16)
        Me.CommisLabel.TabIndex = 2
        Me.CommisLabel.Text = "Commission Split %"
        '
        'Commission
        '
        Me.Commission.Location = New System.Drawing.Point(128, 64)
        Me.Commission.Name = "Commission"
        Me.Commission.Size = New System.Drawing.Size(64, 20)
        Me.Commission.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(656, 565)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.cboStatus)
        Me.TabPage1.Controls.Add(Me.lblContactReference)
        Me.TabPage1.Controls.Add(Me.txtContactReference)
        Me.TabPage1.Controls.Add(Me.IntroducerFields)
        Me.TabPage1.Controls.Add(Me.BranchName)
        Me.TabPage1.Controls.Add(Me.lblBranchTeam)
        Me.TabPage1.Controls.Add(Me.Branch)
        Me.TabPage1.Controls.Add(Me.lblBranchTeamRestrict)
        Me.TabPage1.Controls.Add(Me.CompName)
        Me.TabPage1.Controls.Add(Me.Intro)
        Me.TabPage1.Controls.Add(Me.LabelType)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TypeList)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Notes)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Fax)
        Me.TabPage1.Controls.Add(Me.LinkWeb)
        Me.TabPage1.Controls.Add(Me.Email)
        Me.TabPage1.Controls.Add(Me.Web)
        Me.TabPage1.Controls.Add(Me.Contact_Name)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Mobile)
        Me.TabPage1.Controls.Add(Me.Address)
        Me.TabPage1.Controls.Add(Me.Tel)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(648, 539)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Main"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 306)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 16)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Items.AddRange(New Object() {"Active", "Inactive"})
        Me.cboStatus.Location = New System.Drawing.Point(104, 301)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(168, 21)
        Me.cboStatus.TabIndex = 10
        '
        'lblContactReference
        '
        Me.lblContactReference.AutoSize = True
        Me.lblContactReference.Location = New System.Drawing.Point(408, 318)
        Me.lblContactReference.Name = "lblContactReference"
        Me.lblContactReference.Size = New System.Drawing.Size(97, 13)
        Me.lblContactReference.TabIndex = 25
        Me.lblContactReference.Text = "Contact Reference"
        '
        'txtContactReference
        '
        Me.txtContactReference.Location = New System.Drawing.Point(408, 335)
        Me.txtContactReference.MaxLength = 50
        Me.txtContactReference.Name = "txtContactReference"
        Me.txtContactReference.Size = New System.Drawing.Size(176, 20)
        Me.txtContactReference.TabIndex = 26
        '
        'IntroducerFields
        '
        Me.IntroducerFields.Controls.Add(Me.CommisLabel)
        Me.IntroducerFields.Controls.Add(Me.Commission)
        Me.IntroducerFields.Controls.Add(Me.IntroducerCategoryLabel)
        Me.IntroducerFields.Controls.Add(Me.IntroducerCategory)
        Me.IntroducerFields.Controls.Add(Me.CommisAmountLabel)
        Me.IntroducerFields.Controls.Add(Me.txtCashValue)
        Me.IntroducerFields.Location = New System.Drawing.Point(400, 184)
        Me.IntroducerFields.Name = "IntroducerFields"
        Me.IntroducerFields.Size = New System.Drawing.Size(200, 120)
        Me.IntroducerFields.TabIndex = 24
        '
        'IntroducerCategoryLabel
        '
        Me.IntroducerCategoryLabel.Location = New System.Drawing.Point(8, 8)
        Me.IntroducerCategoryLabel.Name = "IntroducerCategoryLabel"
        Me.IntroducerCategoryLabel.Size = New System.Drawing.Size(56, 16)
        Me.IntroducerCategoryLabel.TabIndex = 0
        Me.IntroducerCategoryLabel.Text = "Category"
        '
        'IntroducerCategory
        '
        Me.IntroducerCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IntroducerCategory.Items.AddRange(New Object() {"Introducer", "Web Leads", "Email Leads", "Press and PR Leads", "Referral", "Existing Client", "Mailshot"})
        Me.IntroducerCategory.Location = New System.Drawing.Point(8, 32)
        Me.IntroducerCategory.Name = "IntroducerCategory"
        Me.IntroducerCategory.Size = New System.Drawing.Size(184, 21)
        Me.IntroducerCategory.TabIndex = 1
        '
        'CommisAmountLabel
        '
        Me.CommisAmountLabel.Location = New System.Drawing.Point(80, 88)
        Me.CommisAmountLabel.Name = "CommisAmountLabel"
        Me.CommisAmountLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CommisAmountLabel.Size = New System.Drawing.Size(24, 16)
        Me.CommisAmountLabel.TabIndex = 4
        Me.CommisAmountLabel.Text = "£"
        '
        'txtCashValue
        '
        Me.txtCashValue.Location = New System.Drawing.Point(128, 88)
        Me.txtCashValue.Name = "txtCashValue"
        Me.txtCashValue.Size = New System.Drawing.Size(64, 20)
        Me.txtCashValue.TabIndex = 5
        '
        'BranchName
        '
        Me.BranchName.Location = New System.Drawing.Point(104, 88)
        Me.BranchName.MaxLength = 100
        Me.BranchName.Name = "BranchName"
        Me.BranchName.Size = New System.Drawing.Size(176, 20)
        Me.BranchName.TabIndex = 7
        '
        'lblBranchTeam
        '
        Me.lblBranchTeam.Location = New System.Drawing.Point(16, 88)
        Me.lblBranchTeam.Name = "lblBranchTeam"
        Me.lblBranchTeam.Size = New System.Drawing.Size(88, 40)
        Me.lblBranchTeam.TabIndex = 6
        Me.lblBranchTeam.Text = "Branch Name"
        '
        'Branch
        '
        Me.Branch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Branch.Items.AddRange(New Object() {""})
        Me.Branch.Location = New System.Drawing.Point(198, 334)
        Me.Branch.Name = "Branch"
        Me.Branch.Size = New System.Drawing.Size(160, 21)
        Me.Branch.Sorted = True
        Me.Branch.TabIndex = 12
        '
        'lblBranchTeamRestrict
        '
        Me.lblBranchTeamRestrict.Location = New System.Drawing.Point(16, 334)
        Me.lblBranchTeamRestrict.Name = "lblBranchTeamRestrict"
        Me.lblBranchTeamRestrict.Size = New System.Drawing.Size(176, 32)
        Me.lblBranchTeamRestrict.TabIndex = 11
        Me.lblBranchTeamRestrict.Text = "Restrict access to Branch/Team"
        '
        'Address
        '
        Me.Address.Applicant = CType(0, crmDBA.Applicant)
        Me.Address.Location = New System.Drawing.Point(88, 120)
        Me.Address.Name = "Address"
        Me.Address.PostCode = ""
        Me.Address.Size = New System.Drawing.Size(208, 160)
        Me.Address.TabIndex = 8
        Me.Address.Title = "Address"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.InsertEmailA)
        Me.TabPage2.Controls.Add(Me.EmailLink)
        Me.TabPage2.Controls.Add(Me.Password)
        Me.TabPage2.Controls.Add(Me.Username)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(648, 539)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Online Access"
        '
        'InsertEmailA
        '
        Me.InsertEmailA.Location = New System.Drawing.Point(280, 96)
        Me.InsertEmailA.Name = "InsertEmailA"
        Me.InsertEmailA.Size = New System.Drawing.Size(256, 16)
        Me.InsertEmailA.TabIndex = 3
        Me.InsertEmailA.TabStop = True
        Me.InsertEmailA.Text = "<Insert Email Address and random password"
        '
        'EmailLink
        '
        Me.EmailLink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.EmailLink.Location = New System.Drawing.Point(96, 160)
        Me.EmailLink.Name = "EmailLink"
        Me.EmailLink.Size = New System.Drawing.Size(160, 24)
        Me.EmailLink.TabIndex = 6
        Me.EmailLink.Text = "Email login link to contact"
        '
        'Password
        '
        Me.Password.Location = New System.Drawing.Point(96, 128)
        Me.Password.MaxLength = 30
        Me.Password.Name = "Password"
        Me.Password.Size = New System.Drawing.Size(176, 20)
        Me.Password.TabIndex = 4
        '
        'Username
        '
        Me.Username.Location = New System.Drawing.Point(96, 96)
        Me.Username.MaxLength = 30
        Me.Username.Name = "Username"
        Me.Username.Size = New System.Drawing.Size(176, 20)
        Me.Username.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Password"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(136, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "User Name"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(608, 40)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "If you are using an online database you may enter below a login which will allow " & _
            "them to view the status of work which they have an interest in."
        '
        'CancelBtn
        '
        Me.CancelBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CancelBtn.Location = New System.Drawing.Point(568, 579)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(96, 24)
        Me.CancelBtn.TabIndex = 1
        Me.CancelBtn.Text = "Cancel"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 40)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Branch Name"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ContactDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.CancelBtn
        Me.ClientSize = New System.Drawing.Size(674, 615)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.OKButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ContactDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contact: "
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.IntroducerFields.ResumeLayout(False)
        Me.IntroducerFields.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
