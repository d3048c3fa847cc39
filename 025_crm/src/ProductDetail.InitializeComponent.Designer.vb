Partial Class [ProductDetail]
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Label67 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProductDetail))
        Me.Label1 = New System.Windows.Forms.Label
        Me.TypeList = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SubType = New System.Windows.Forms.ComboBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.StatusList = New System.Windows.Forms.ComboBox
        Me.CloseWindow = New System.Windows.Forms.Button
        Me.MortTab = New System.Windows.Forms.TabPage
        Me.MortTabCo = New System.Windows.Forms.TabControl
        Me.MortMaintab = New System.Windows.Forms.TabPage
        Me.BusinessType = New System.Windows.Forms.ComboBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.chkAdverse = New System.Windows.Forms.CheckBox
        Me.chkFastTrack = New System.Windows.Forms.CheckBox
        Me.GroupInsLinks = New System.Windows.Forms.GroupBox
        Me.ButtonMortgageQuoteMPPI = New System.Windows.Forms.Button
        Me.ButtonMortgageBCQuote = New System.Windows.Forms.Button
        Me.ButtonMortgageProtection = New System.Windows.Forms.Button
        Me.cboFlagStatus = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.SplitPanel = New System.Windows.Forms.Panel
        Me.InterestOnlyAmt = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.CashBack = New System.Windows.Forms.CheckBox
        Me.Offset = New System.Windows.Forms.CheckBox
        Me.SelfBuild = New System.Windows.Forms.CheckBox
        Me.Flexi = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.SelfCert = New System.Windows.Forms.CheckBox
        Me.BTL = New System.Windows.Forms.CheckBox
        Me.GroupMortSourcing = New System.Windows.Forms.GroupBox
        Me.ButtonConvayancing = New System.Windows.Forms.Button
        Me.BMortgageSourcing = New System.Windows.Forms.Button
        Me.MTELink = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.LoanAmount = New crm.NumberBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.HouseAmount = New crm.NumberBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.LTV = New crm.NumberBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.RepaymentType = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Term = New crm.NumberBox
        Me.TabMortApplication = New System.Windows.Forms.TabPage
        Me.btnValuationInstruction = New System.Windows.Forms.Button
        Me.ValuationType = New System.Windows.Forms.ComboBox
        Me.LabelValuationType = New System.Windows.Forms.Label
        Me.NotTakenUpDateLabel = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.GroupBoxMTE = New System.Windows.Forms.GroupBox
        Me.btnMTEAIP = New System.Windows.Forms.Button
        Me.btnMTEFAF = New System.Windows.Forms.Button
        Me.btnMTEKFI = New System.Windows.Forms.Button
        Me.txtOffPanel = New System.Windows.Forms.ComboBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.MortAccNo = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.AppMethod = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblMortAppDate = New System.Windows.Forms.Label
        Me.OfferCont = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.SubmisRef = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnEnForm = New System.Windows.Forms.Button
        Me.NotTakenUpDateLookup = New crm.DateLookup
        Me.dteTargetCompletion = New crm.DateLookup
        Me.dteTargetOffered = New crm.DateLookup
        Me.dteTargetExchange = New crm.DateLookup
        Me.dteSurveyDate = New crm.DateLookup
        Me.mEndDate = New crm.DateLookup
        Me.CompletDate = New crm.DateLookup
        Me.txtExchange = New crm.DateLookup
        Me.txtOffered = New crm.DateLookup
        Me.AppDate = New crm.DateLookup
        Me.CostsTab = New System.Windows.Forms.TabPage
        Me.txtRate = New crm.NumberBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.RateType = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.MortProdDes = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Portable = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.ERC = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.MortgageMonthlyCost = New crm.NumberBox
        Me.RateEndDate = New crm.DateLookup
        Me.PropTab = New System.Windows.Forms.TabPage
        Me.ContactSurveyor = New crm.ContactView
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.EAContact = New crm.ContactView
        Me.MortProperty = New crm.PropertyDetails
        Me.MortContactTab = New System.Windows.Forms.TabPage
        Me.Label21 = New System.Windows.Forms.Label
        Me.ContactPackager = New crm.ContactView
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ContactLender = New crm.ContactView
        Me.ContactSolicitor = New crm.ContactView
        Me.Proccessing = New crm.Proccessing
        Me.CaseFeesTab = New System.Windows.Forms.TabPage
        Me.EnterValuation = New System.Windows.Forms.Button
        Me.btnDeleteCaseFee = New System.Windows.Forms.Button
        Me.btnEditCaseFee = New System.Windows.Forms.Button
        Me.btnNewCaseFee = New System.Windows.Forms.Button
        Me.CaseAccGrid = New System.Windows.Forms.DataGrid
        Me.FeesTableStyle = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn9 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn10 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn11 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn12 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn13 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn14 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn15 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Mte1 = New crm.MTE
        Me.AdminTab = New System.Windows.Forms.TabPage
        Me.WorkList = New crm.WorkList
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TasksTab = New System.Windows.Forms.TabPage
        Me.ViewTaskListAdmin1 = New crm.ViewTaskListAdmin
        Me.NotesTab = New System.Windows.Forms.TabPage
        Me.Notes1 = New crm.Notes
        Me.ComisTab = New System.Windows.Forms.TabPage
        Me.txtIntroGrade = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtAdvisor2Payment = New crm.NumberBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtAdvisor1Payment = New crm.NumberBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtIntroAmount = New crm.NumberBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblRemainTot = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblAdvisorTot = New System.Windows.Forms.Label
        Me.lblIntroTot = New System.Windows.Forms.Label
        Me.IntroSplit = New crm.NumberBox
        Me.Advisor2 = New System.Windows.Forms.ComboBox
        Me.Advisor2Split = New crm.NumberBox
        Me.Advisor = New System.Windows.Forms.ComboBox
        Me.AdvisorSplit = New crm.NumberBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.OpenCom = New System.Windows.Forms.Button
        Me.NewCom = New System.Windows.Forms.Button
        Me.ComsGrid = New System.Windows.Forms.DataGrid
        Me.ComGridTableStyle = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn7 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn8 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridBoolColumn2 = New System.Windows.Forms.DataGridBoolColumn
        Me.DataGridBoolColumn1 = New System.Windows.Forms.DataGridBoolColumn
        Me.Introducer = New crm.ContactView
        Me.tabs = New System.Windows.Forms.TabControl
        Me.Insure1 = New System.Windows.Forms.TabPage
        Me.insurancesubtab = New System.Windows.Forms.TabControl
        Me.TermTab = New System.Windows.Forms.TabPage
        Me.GbTerm = New System.Windows.Forms.GroupBox
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox
        Me.CategoryLabel = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.CmbtermBy = New System.Windows.Forms.ComboBox
        Me.CmbTermBB = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.CiSumAssuredLabel = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.CiSumAssuredNumberBox = New crm.NumberBox
        Me.LbTerminallIllnessBenefit = New System.Windows.Forms.Label
        Me.sumAssured = New crm.NumberBox
        Me.LbWaiverOfPremium = New System.Windows.Forms.Label
        Me.InsuranceTerm = New crm.NumberBox
        Me.LbGuaranteedPremium = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.OptionYesNoterminalIllness = New crm.OptionYesNo
        Me.OptionYesNoGuaranteedPremium = New crm.OptionYesNo
        Me.OptionYesNoWaiver = New crm.OptionYesNo
        Me.ButtonInsuranceTermQuote = New System.Windows.Forms.Button
        Me.houseTab = New System.Windows.Forms.TabPage
        Me.ButtonInsuranceHouseHoldQuote = New System.Windows.Forms.Button
        Me.Contents = New System.Windows.Forms.CheckBox
        Me.CoverBox = New System.Windows.Forms.GroupBox
        Me.ContentsCover = New crm.NumberBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.ContAD = New System.Windows.Forms.CheckBox
        Me.Buildings = New System.Windows.Forms.CheckBox
        Me.BuildBox = New System.Windows.Forms.GroupBox
        Me.BuildCover = New crm.NumberBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.BuildAD = New System.Windows.Forms.CheckBox
        Me.IncomeProtection = New System.Windows.Forms.TabPage
        Me.ButtonInsuranceIncomeProtectionQuote = New System.Windows.Forms.Button
        Me.GrpBoxIncomeprotection = New System.Windows.Forms.GroupBox
        Me.IPCategoryComboBox = New System.Windows.Forms.ComboBox
        Me.IPCategoryLabel = New System.Windows.Forms.Label
        Me.ComboBoxoIPDefferedPeriod = New System.Windows.Forms.ComboBox
        Me.TextBoxIPPayableFor = New crm.NumberBox
        Me.LbIPWaiverOfPremium = New System.Windows.Forms.Label
        Me.lbIPGuaranteedMin = New System.Windows.Forms.Label
        Me.LbIPDefferedPeriodWeeks = New System.Windows.Forms.Label
        Me.LbIpBy = New System.Windows.Forms.Label
        Me.LbIPBenefitBasis = New System.Windows.Forms.Label
        Me.LbIPPayablefor = New System.Windows.Forms.Label
        Me.OptionYesNoIPWaiverOfPremium = New crm.OptionYesNo
        Me.OptionYesNoIPGuaranteedMin = New crm.OptionYesNo
        Me.CboIpBy = New System.Windows.Forms.ComboBox
        Me.CboIPBenefitBasis = New System.Windows.Forms.ComboBox
        Me.TextIPBoxLevelOfIncome = New crm.NumberBox
        Me.LbIPLevelOfIncome = New System.Windows.Forms.Label
        Me.MPPItab = New System.Windows.Forms.TabPage
        Me.GroupBoxPPI = New System.Windows.Forms.GroupBox
        Me.TextBoxMPPIPayableFor = New crm.NumberBox
        Me.LbPPILevelofbenefit = New System.Windows.Forms.Label
        Me.LbMPPIby = New System.Windows.Forms.Label
        Me.insMPPITotalCover = New crm.NumberBox
        Me.CboMPPIby = New System.Windows.Forms.ComboBox
        Me.CboMPPIBenefitBasis = New System.Windows.Forms.ComboBox
        Me.TextMPPIDefferedperiod = New System.Windows.Forms.ComboBox
        Me.LbBenefitType = New System.Windows.Forms.Label
        Me.LbDefferedperiodDays = New System.Windows.Forms.Label
        Me.ButtonInsuranceMPPIQuote = New System.Windows.Forms.Button
        Me.InsuranceMain = New System.Windows.Forms.TabPage
        Me.button_LandG_InsuanceApply = New System.Windows.Forms.Button
        Me.Label60 = New System.Windows.Forms.Label
        Me.dteINSAccepted_Date = New crm.DateLookup
        Me.InsSum = New crm.ProductSummary
        Me.BCProp = New System.Windows.Forms.TabPage
        Me.InsurePropertyDetails = New crm.PropertyDetails
        Me.TabInsuranceReplacement = New System.Windows.Forms.TabPage
        Me.InsReplacesPolicy = New crm.ReplacesPolicy
        Me.DocumentsTab = New System.Windows.Forms.TabPage
        Me.btnCreateRWL = New System.Windows.Forms.Button
        Me.DocView = New crm.DocView
        Me.CreateDocBox = New crm.CreateDocBox
        Me.ComplianceTab = New System.Windows.Forms.TabPage
        Me.cboRegulated = New System.Windows.Forms.ComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.AdviceGiven = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.dteFollowupDone = New crm.DateLookup
        Me.dteComplianceActionReq = New crm.DateLookup
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.dteAuditDate = New crm.DateLookup
        Me.lblAuditChkComplete = New System.Windows.Forms.Label
        Me.chkAuditReq = New System.Windows.Forms.CheckBox
        Me.txtAuditFollowup = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtComplianceNotes = New System.Windows.Forms.TextBox
        Me.InvestTab = New System.Windows.Forms.TabPage
        Me.InvestmentDetail = New crm.InvestmentDetail
        Me.ErrorProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.NewBusiness = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Holders = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblPipeline = New System.Windows.Forms.Label
        Me.cboPipeline = New System.Windows.Forms.ComboBox
        Me.Provider = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtCaseRef = New System.Windows.Forms.TextBox
        Me.btnSesame_eNBS = New System.Windows.Forms.Button
        Me.DescriptionLabel = New System.Windows.Forms.Label
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox
        Me.ButtonReview = New System.Windows.Forms.Button
        Me.ButtonApply = New System.Windows.Forms.Button
        Me.CheckBoxSubmittedExternally = New System.Windows.Forms.CheckBox
        Me.CorporateRefLabel = New System.Windows.Forms.Label
        Me.CorporateRefTextBox = New System.Windows.Forms.TextBox
        Me.ReviewDate = New crm.DateLookup
        Me.PanelCorporateCustomControl = New System.Windows.Forms.Panel
        Label67 = New System.Windows.Forms.Label
        Me.MortTab.SuspendLayout()
        Me.MortTabCo.SuspendLayout()
        Me.MortMaintab.SuspendLayout()
        Me.GroupInsLinks.SuspendLayout()
        Me.SplitPanel.SuspendLayout()
        Me.GroupMortSourcing.SuspendLayout()
        Me.TabMortApplication.SuspendLayout()
        Me.GroupBoxMTE.SuspendLayout()
        Me.CostsTab.SuspendLayout()
        Me.PropTab.SuspendLayout()
        Me.MortContactTab.SuspendLayout()
        Me.CaseFeesTab.SuspendLayout()
        CType(Me.CaseAccGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.AdminTab.SuspendLayout()
        Me.TasksTab.SuspendLayout()
        Me.NotesTab.SuspendLayout()
        Me.ComisTab.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.ComsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabs.SuspendLayout()
        Me.Insure1.SuspendLayout()
        Me.insurancesubtab.SuspendLayout()
        Me.TermTab.SuspendLayout()
        Me.GbTerm.SuspendLayout()
        Me.houseTab.SuspendLayout()
        Me.CoverBox.SuspendLayout()
        Me.BuildBox.SuspendLayout()
        Me.IncomeProtection.SuspendLayout()
        Me.GrpBoxIncomeprotection.SuspendLayout()
        Me.MPPItab.SuspendLayout()
        Me.GroupBoxPPI.SuspendLayout()
        Me.InsuranceMain.SuspendLayout()
        Me.BCProp.SuspendLayout()
        Me.TabInsuranceReplacement.SuspendLayout()
        Me.DocumentsTab.SuspendLayout()
        Me.ComplianceTab.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.InvestTab.SuspendLayout()
        CType(Me.ErrorProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Provider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label67
        '
        Label67.AutoSize = True
        Label67.Location = New System.Drawing.Point(16, 101)
        Label67.Name = "LbMPPIPayablefor"
        Label67.Size = New System.Drawing.Size(103, 13)
        Label67.TabIndex = 9
        Label67.Text = "Payable for (months)"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Product Type"
        '
        'TypeList
        '
        Me.TypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeList.Items.AddRange(New Object() {"Please Select"})
        Me.TypeList.Location = New System.Drawing.Point(88, 8)
        Me.TypeList.Name = "TypeList"
        Me.TypeList.Size = New System.Drawing.Size(160, 21)
        Me.TypeList.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(288, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Sub Type"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SubType
        '
        Me.SubType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubType.Location = New System.Drawing.Point(384, 8)
        Me.SubType.Name = "SubType"
        Me.SubType.Size = New System.Drawing.Size(184, 21)
        Me.SubType.TabIndex = 1
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(8, 32)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(72, 16)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Status"
        '
        'StatusList
        '
        Me.StatusList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StatusList.Location = New System.Drawing.Point(88, 32)
        Me.StatusList.Name = "StatusList"
        Me.StatusList.Size = New System.Drawing.Size(160, 21)
        Me.StatusList.TabIndex = 3
        '
        'CloseWindow
        '
        Me.CloseWindow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseWindow.AutoSize = True
        Me.CloseWindow.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CloseWindow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CloseWindow.Location = New System.Drawing.Point(652, 515)
        Me.CloseWindow.Name = "CloseWindow"
        Me.CloseWindow.Size = New System.Drawing.Size(65, 25)
        Me.CloseWindow.TabIndex = 17
        Me.CloseWindow.Text = "Close"
        '
        'MortTab
        '
        Me.MortTab.Controls.Add(Me.MortTabCo)
        Me.MortTab.Location = New System.Drawing.Point(4, 22)
        Me.MortTab.Name = "MortTab"
        Me.MortTab.Size = New System.Drawing.Size(704, 368)
        Me.MortTab.TabIndex = 2
        Me.MortTab.Text = "Mortgage Details"
        '
        'MortTabCo
        '
        Me.MortTabCo.Controls.Add(Me.MortMaintab)
        Me.MortTabCo.Controls.Add(Me.TabMortApplication)
        Me.MortTabCo.Controls.Add(Me.CostsTab)
        Me.MortTabCo.Controls.Add(Me.PropTab)
        Me.MortTabCo.Controls.Add(Me.MortContactTab)
        Me.MortTabCo.Controls.Add(Me.CaseFeesTab)
        Me.MortTabCo.Controls.Add(Me.TabPage1)
        Me.MortTabCo.HotTrack = True
        Me.MortTabCo.Location = New System.Drawing.Point(0, 7)
        Me.MortTabCo.Name = "MortTabCo"
        Me.MortTabCo.SelectedIndex = 0
        Me.MortTabCo.Size = New System.Drawing.Size(704, 357)
        Me.MortTabCo.TabIndex = 0
        '
        'MortMaintab
        '
        Me.MortMaintab.Controls.Add(Me.BusinessType)
        Me.MortMaintab.Controls.Add(Me.Label66)
        Me.MortMaintab.Controls.Add(Me.chkAdverse)
        Me.MortMaintab.Controls.Add(Me.chkFastTrack)
        Me.MortMaintab.Controls.Add(Me.GroupInsLinks)
        Me.MortMaintab.Controls.Add(Me.cboFlagStatus)
        Me.MortMaintab.Controls.Add(Me.Label24)
        Me.MortMaintab.Controls.Add(Me.SplitPanel)
        Me.MortMaintab.Controls.Add(Me.CashBack)
        Me.MortMaintab.Controls.Add(Me.Offset)
        Me.MortMaintab.Controls.Add(Me.SelfBuild)
        Me.MortMaintab.Controls.Add(Me.Flexi)
        Me.MortMaintab.Controls.Add(Me.Label36)
        Me.MortMaintab.Controls.Add(Me.SelfCert)
        Me.MortMaintab.Controls.Add(Me.BTL)
        Me.MortMaintab.Controls.Add(Me.GroupMortSourcing)
        Me.MortMaintab.Controls.Add(Me.Label6)
        Me.MortMaintab.Controls.Add(Me.LoanAmount)
        Me.MortMaintab.Controls.Add(Me.Label27)
        Me.MortMaintab.Controls.Add(Me.Label5)
        Me.MortMaintab.Controls.Add(Me.HouseAmount)
        Me.MortMaintab.Controls.Add(Me.Label8)
        Me.MortMaintab.Controls.Add(Me.LTV)
        Me.MortMaintab.Controls.Add(Me.Label28)
        Me.MortMaintab.Controls.Add(Me.Label7)
        Me.MortMaintab.Controls.Add(Me.RepaymentType)
        Me.MortMaintab.Controls.Add(Me.Label25)
        Me.MortMaintab.Controls.Add(Me.Term)
        Me.MortMaintab.Location = New System.Drawing.Point(4, 22)
        Me.MortMaintab.Name = "MortMaintab"
        Me.MortMaintab.Size = New System.Drawing.Size(696, 331)
        Me.MortMaintab.TabIndex = 0
        Me.MortMaintab.Text = "Main"
        '
        'BusinessType
        '
        Me.BusinessType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BusinessType.FormattingEnabled = True
        Me.BusinessType.Items.AddRange(New Object() {""})
        Me.BusinessType.Location = New System.Drawing.Point(128, 187)
        Me.BusinessType.Name = "BusinessType"
        Me.BusinessType.Size = New System.Drawing.Size(160, 21)
        Me.BusinessType.TabIndex = 8
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(8, 187)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(76, 13)
        Me.Label66.TabIndex = 26
        Me.Label66.Text = "Business Type"
        '
        'chkAdverse
        '
        Me.chkAdverse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdverse.Location = New System.Drawing.Point(400, 200)
        Me.chkAdverse.Name = "chkAdverse"
        Me.chkAdverse.Size = New System.Drawing.Size(232, 16)
        Me.chkAdverse.TabIndex = 17
        Me.chkAdverse.Text = "Adverse"
        '
        'chkFastTrack
        '
        Me.chkFastTrack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFastTrack.Location = New System.Drawing.Point(400, 80)
        Me.chkFastTrack.Name = "chkFastTrack"
        Me.chkFastTrack.Size = New System.Drawing.Size(272, 16)
        Me.chkFastTrack.TabIndex = 12
        Me.chkFastTrack.Text = "Fast Track (No Income evidenced)"
        '
        'GroupInsLinks
        '
        Me.GroupInsLinks.Controls.Add(Me.ButtonMortgageQuoteMPPI)
        Me.GroupInsLinks.Controls.Add(Me.ButtonMortgageBCQuote)
        Me.GroupInsLinks.Controls.Add(Me.ButtonMortgageProtection)
        Me.GroupInsLinks.Location = New System.Drawing.Point(9, 271)
        Me.GroupInsLinks.Name = "GroupInsLinks"
        Me.GroupInsLinks.Size = New System.Drawing.Size(320, 48)
        Me.GroupInsLinks.TabIndex = 18
        Me.GroupInsLinks.TabStop = False
        Me.GroupInsLinks.Text = "Insurance Links"
        '
        'ButtonMortgageQuoteMPPI
        '
        Me.ButtonMortgageQuoteMPPI.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonMortgageQuoteMPPI.Location = New System.Drawing.Point(8, 16)
        Me.ButtonMortgageQuoteMPPI.Name = "ButtonMortgageQuoteMPPI"
        Me.ButtonMortgageQuoteMPPI.Size = New System.Drawing.Size(96, 24)
        Me.ButtonMortgageQuoteMPPI.TabIndex = 0
        Me.ButtonMortgageQuoteMPPI.Text = "MPPI/ASU"
        Me.ButtonMortgageQuoteMPPI.Visible = False
        '
        'ButtonMortgageBCQuote
        '
        Me.ButtonMortgageBCQuote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonMortgageBCQuote.Location = New System.Drawing.Point(112, 16)
        Me.ButtonMortgageBCQuote.Name = "ButtonMortgageBCQuote"
        Me.ButtonMortgageBCQuote.Size = New System.Drawing.Size(96, 24)
        Me.ButtonMortgageBCQuote.TabIndex = 1
        Me.ButtonMortgageBCQuote.Text = "Household"
        Me.ButtonMortgageBCQuote.Visible = False
        '
        'ButtonMortgageProtection
        '
        Me.ButtonMortgageProtection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonMortgageProtection.Location = New System.Drawing.Point(216, 16)
        Me.ButtonMortgageProtection.Name = "ButtonMortgageProtection"
        Me.ButtonMortgageProtection.Size = New System.Drawing.Size(96, 24)
        Me.ButtonMortgageProtection.TabIndex = 2
        Me.ButtonMortgageProtection.Text = "Protection"
        Me.ButtonMortgageProtection.Visible = False
        '
        'cboFlagStatus
        '
        Me.cboFlagStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlagStatus.Location = New System.Drawing.Point(96, 214)
        Me.cboFlagStatus.Name = "cboFlagStatus"
        Me.cboFlagStatus.Size = New System.Drawing.Size(176, 21)
        Me.cboFlagStatus.TabIndex = 9
        Me.cboFlagStatus.Visible = False
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 214)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 16)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "Custom Status"
        Me.Label24.Visible = False
        '
        'SplitPanel
        '
        Me.SplitPanel.Controls.Add(Me.InterestOnlyAmt)
        Me.SplitPanel.Controls.Add(Me.Label26)
        Me.SplitPanel.Location = New System.Drawing.Point(8, 144)
        Me.SplitPanel.Name = "SplitPanel"
        Me.SplitPanel.Size = New System.Drawing.Size(328, 40)
        Me.SplitPanel.TabIndex = 18
        '
        'InterestOnlyAmt
        '
        Me.InterestOnlyAmt.Location = New System.Drawing.Point(120, 8)
        Me.InterestOnlyAmt.MaxLength = 9
        Me.InterestOnlyAmt.Name = "InterestOnlyAmt"
        Me.InterestOnlyAmt.Size = New System.Drawing.Size(144, 20)
        Me.InterestOnlyAmt.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(0, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(112, 16)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Interest only Amount"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CashBack
        '
        Me.CashBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CashBack.Location = New System.Drawing.Point(400, 176)
        Me.CashBack.Name = "CashBack"
        Me.CashBack.Size = New System.Drawing.Size(232, 16)
        Me.CashBack.TabIndex = 16
        Me.CashBack.Text = "Cash Back Mortgage"
        '
        'Offset
        '
        Me.Offset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Offset.Location = New System.Drawing.Point(400, 128)
        Me.Offset.Name = "Offset"
        Me.Offset.Size = New System.Drawing.Size(232, 16)
        Me.Offset.TabIndex = 14
        Me.Offset.Text = "Offset"
        '
        'SelfBuild
        '
        Me.SelfBuild.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SelfBuild.Location = New System.Drawing.Point(400, 152)
        Me.SelfBuild.Name = "SelfBuild"
        Me.SelfBuild.Size = New System.Drawing.Size(232, 16)
        Me.SelfBuild.TabIndex = 15
        Me.SelfBuild.Text = "Self Build"
        '
        'Flexi
        '
        Me.Flexi.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Flexi.Location = New System.Drawing.Point(400, 104)
        Me.Flexi.Name = "Flexi"
        Me.Flexi.Size = New System.Drawing.Size(232, 16)
        Me.Flexi.TabIndex = 13
        Me.Flexi.Text = "Flexi - overpayments"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(400, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(200, 16)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Features"
        '
        'SelfCert
        '
        Me.SelfCert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SelfCert.Location = New System.Drawing.Point(400, 56)
        Me.SelfCert.Name = "SelfCert"
        Me.SelfCert.Size = New System.Drawing.Size(272, 16)
        Me.SelfCert.TabIndex = 11
        Me.SelfCert.Text = "Self Cert"
        '
        'BTL
        '
        Me.BTL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BTL.Location = New System.Drawing.Point(400, 32)
        Me.BTL.Name = "BTL"
        Me.BTL.Size = New System.Drawing.Size(232, 16)
        Me.BTL.TabIndex = 10
        Me.BTL.Text = "Buy to Let"
        '
        'GroupMortSourcing
        '
        Me.GroupMortSourcing.Controls.Add(Me.ButtonConvayancing)
        Me.GroupMortSourcing.Controls.Add(Me.BMortgageSourcing)
        Me.GroupMortSourcing.Controls.Add(Me.MTELink)
        Me.GroupMortSourcing.Location = New System.Drawing.Point(337, 271)
        Me.GroupMortSourcing.Name = "GroupMortSourcing"
        Me.GroupMortSourcing.Size = New System.Drawing.Size(335, 48)
        Me.GroupMortSourcing.TabIndex = 19
        Me.GroupMortSourcing.TabStop = False
        Me.GroupMortSourcing.Text = "Mortgage Software Links"
        '
        'ButtonConvayancing
        '
        Me.ButtonConvayancing.Location = New System.Drawing.Point(235, 17)
        Me.ButtonConvayancing.Name = "ButtonConvayancing"
        Me.ButtonConvayancing.Size = New System.Drawing.Size(92, 23)
        Me.ButtonConvayancing.TabIndex = 2
        Me.ButtonConvayancing.Text = "Conveyancing"
        Me.ButtonConvayancing.UseVisualStyleBackColor = True
        '
        'BMortgageSourcing
        '
        Me.BMortgageSourcing.Location = New System.Drawing.Point(6, 17)
        Me.BMortgageSourcing.Name = "BMortgageSourcing"
        Me.BMortgageSourcing.Size = New System.Drawing.Size(129, 23)
        Me.BMortgageSourcing.TabIndex = 0
        Me.BMortgageSourcing.Text = "Mortgage Sourcing"
        Me.BMortgageSourcing.UseVisualStyleBackColor = True
        '
        'MTELink
        '
        Me.MTELink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MTELink.Location = New System.Drawing.Point(141, 17)
        Me.MTELink.Name = "MTELink"
        Me.MTELink.Size = New System.Drawing.Size(88, 24)
        Me.MTELink.TabIndex = 1
        Me.MTELink.Text = "MTE"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Loan Amount"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LoanAmount
        '
        Me.LoanAmount.ForeColor = System.Drawing.Color.Black
        Me.LoanAmount.Location = New System.Drawing.Point(128, 40)
        Me.LoanAmount.MaxLength = 8
        Me.LoanAmount.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LoanAmount.Name = "LoanAmount"
        Me.LoanAmount.Readonly = False
        Me.LoanAmount.Size = New System.Drawing.Size(144, 20)
        Me.LoanAmount.TabIndex = 3
        Me.LoanAmount.Text = "0"
        Me.LoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LoanAmount.Value = 0
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(184, 64)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 16)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "%"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Valuation/Price"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HouseAmount
        '
        Me.HouseAmount.ForeColor = System.Drawing.Color.Black
        Me.HouseAmount.Location = New System.Drawing.Point(128, 16)
        Me.HouseAmount.MaxLength = 9
        Me.HouseAmount.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.HouseAmount.Name = "HouseAmount"
        Me.HouseAmount.Readonly = False
        Me.HouseAmount.Size = New System.Drawing.Size(144, 20)
        Me.HouseAmount.TabIndex = 2
        Me.HouseAmount.Text = "0"
        Me.HouseAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HouseAmount.Value = 0
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Term"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LTV
        '
        Me.LTV.DecimalPlaces = 2
        Me.LTV.ForeColor = System.Drawing.Color.Black
        Me.LTV.Location = New System.Drawing.Point(128, 64)
        Me.LTV.MaxLength = 6
        Me.LTV.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LTV.Name = "LTV"
        Me.LTV.Readonly = False
        Me.LTV.Size = New System.Drawing.Size(48, 20)
        Me.LTV.TabIndex = 4
        Me.LTV.Text = "0.00"
        Me.LTV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LTV.Value = 0
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(184, 88)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 16)
        Me.Label28.TabIndex = 13
        Me.Label28.Text = "years"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "LTV"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RepaymentType
        '
        Me.RepaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RepaymentType.Items.AddRange(New Object() {"", "Repayment", "Interest only", "Interest only + Investment", "Part and Part"})
        Me.RepaymentType.Location = New System.Drawing.Point(128, 120)
        Me.RepaymentType.Name = "RepaymentType"
        Me.RepaymentType.Size = New System.Drawing.Size(160, 21)
        Me.RepaymentType.TabIndex = 6
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 120)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(104, 16)
        Me.Label25.TabIndex = 15
        Me.Label25.Text = "Repayment Method"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Term
        '
        Me.Term.ForeColor = System.Drawing.Color.Black
        Me.Term.Location = New System.Drawing.Point(128, 88)
        Me.Term.MaxLength = 2
        Me.Term.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Term.Name = "Term"
        Me.Term.Readonly = False
        Me.Term.Size = New System.Drawing.Size(48, 20)
        Me.Term.TabIndex = 5
        Me.Term.Text = "0"
        Me.Term.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Term.Value = 0
        '
        'TabMortApplication
        '
        Me.TabMortApplication.Controls.Add(Me.btnValuationInstruction)
        Me.TabMortApplication.Controls.Add(Me.ValuationType)
        Me.TabMortApplication.Controls.Add(Me.LabelValuationType)
        Me.TabMortApplication.Controls.Add(Me.NotTakenUpDateLabel)
        Me.TabMortApplication.Controls.Add(Me.Label65)
        Me.TabMortApplication.Controls.Add(Me.Label64)
        Me.TabMortApplication.Controls.Add(Me.GroupBoxMTE)
        Me.TabMortApplication.Controls.Add(Me.txtOffPanel)
        Me.TabMortApplication.Controls.Add(Me.Label61)
        Me.TabMortApplication.Controls.Add(Me.Label59)
        Me.TabMortApplication.Controls.Add(Me.Label57)
        Me.TabMortApplication.Controls.Add(Me.Label53)
        Me.TabMortApplication.Controls.Add(Me.Label50)
        Me.TabMortApplication.Controls.Add(Me.Label38)
        Me.TabMortApplication.Controls.Add(Me.MortAccNo)
        Me.TabMortApplication.Controls.Add(Me.Label34)
        Me.TabMortApplication.Controls.Add(Me.Label33)
        Me.TabMortApplication.Controls.Add(Me.AppMethod)
        Me.TabMortApplication.Controls.Add(Me.Label32)
        Me.TabMortApplication.Controls.Add(Me.lblMortAppDate)
        Me.TabMortApplication.Controls.Add(Me.OfferCont)
        Me.TabMortApplication.Controls.Add(Me.Label30)
        Me.TabMortApplication.Controls.Add(Me.SubmisRef)
        Me.TabMortApplication.Controls.Add(Me.Label29)
        Me.TabMortApplication.Controls.Add(Me.btnEnForm)
        Me.TabMortApplication.Controls.Add(Me.NotTakenUpDateLookup)
        Me.TabMortApplication.Controls.Add(Me.dteTargetCompletion)
        Me.TabMortApplication.Controls.Add(Me.dteTargetOffered)
        Me.TabMortApplication.Controls.Add(Me.dteTargetExchange)
        Me.TabMortApplication.Controls.Add(Me.dteSurveyDate)
        Me.TabMortApplication.Controls.Add(Me.mEndDate)
        Me.TabMortApplication.Controls.Add(Me.CompletDate)
        Me.TabMortApplication.Controls.Add(Me.txtExchange)
        Me.TabMortApplication.Controls.Add(Me.txtOffered)
        Me.TabMortApplication.Controls.Add(Me.AppDate)
        Me.TabMortApplication.Location = New System.Drawing.Point(4, 22)
        Me.TabMortApplication.Name = "TabMortApplication"
        Me.TabMortApplication.Size = New System.Drawing.Size(696, 331)
        Me.TabMortApplication.TabIndex = 1
        Me.TabMortApplication.Text = "Application"
        '
        'btnValuationInstruction
        '
        Me.btnValuationInstruction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnValuationInstruction.Location = New System.Drawing.Point(394, 226)
        Me.btnValuationInstruction.Name = "btnValuationInstruction"
        Me.btnValuationInstruction.Size = New System.Drawing.Size(109, 24)
        Me.btnValuationInstruction.TabIndex = 16
        Me.btnValuationInstruction.Text = "Instruct Valuation"
        Me.btnValuationInstruction.Visible = False
        '
        'ValuationType
        '
        Me.ValuationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ValuationType.FormattingEnabled = True
        Me.ValuationType.Items.AddRange(New Object() {"", "Standard", "Homebuyers", "Full Structual"})
        Me.ValuationType.Location = New System.Drawing.Point(507, 81)
        Me.ValuationType.Name = "ValuationType"
        Me.ValuationType.Size = New System.Drawing.Size(159, 21)
        Me.ValuationType.TabIndex = 11
        '
        'LabelValuationType
        '
        Me.LabelValuationType.AutoSize = True
        Me.LabelValuationType.Location = New System.Drawing.Point(393, 84)
        Me.LabelValuationType.Name = "LabelValuationType"
        Me.LabelValuationType.Size = New System.Drawing.Size(78, 13)
        Me.LabelValuationType.TabIndex = 30
        Me.LabelValuationType.Text = "Valuation Type"
        '
        'NotTakenUpDateLabel
        '
        Me.NotTakenUpDateLabel.Location = New System.Drawing.Point(391, 180)
        Me.NotTakenUpDateLabel.Name = "NotTakenUpDateLabel"
        Me.NotTakenUpDateLabel.Size = New System.Drawing.Size(128, 16)
        Me.NotTakenUpDateLabel.TabIndex = 28
        Me.NotTakenUpDateLabel.Text = "Not Taken Up Date"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(391, 156)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(128, 16)
        Me.Label65.TabIndex = 28
        Me.Label65.Text = "Target Completion Date"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(391, 108)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(128, 16)
        Me.Label64.TabIndex = 26
        Me.Label64.Text = "Target Offered Date"
        '
        'GroupBoxMTE
        '
        Me.GroupBoxMTE.Controls.Add(Me.btnMTEAIP)
        Me.GroupBoxMTE.Controls.Add(Me.btnMTEFAF)
        Me.GroupBoxMTE.Controls.Add(Me.btnMTEKFI)
        Me.GroupBoxMTE.Location = New System.Drawing.Point(394, 12)
        Me.GroupBoxMTE.Name = "GroupBoxMTE"
        Me.GroupBoxMTE.Size = New System.Drawing.Size(272, 45)
        Me.GroupBoxMTE.TabIndex = 10
        Me.GroupBoxMTE.TabStop = False
        Me.GroupBoxMTE.Text = "MTE Available forms"
        '
        'btnMTEAIP
        '
        Me.btnMTEAIP.Location = New System.Drawing.Point(83, 19)
        Me.btnMTEAIP.Name = "btnMTEAIP"
        Me.btnMTEAIP.Size = New System.Drawing.Size(62, 22)
        Me.btnMTEAIP.TabIndex = 1
        Me.btnMTEAIP.Text = "AIP"
        Me.btnMTEAIP.UseVisualStyleBackColor = True
        '
        'btnMTEFAF
        '
        Me.btnMTEFAF.Location = New System.Drawing.Point(148, 19)
        Me.btnMTEFAF.Name = "btnMTEFAF"
        Me.btnMTEFAF.Size = New System.Drawing.Size(112, 22)
        Me.btnMTEFAF.TabIndex = 2
        Me.btnMTEFAF.Text = "Full Application"
        Me.btnMTEFAF.UseVisualStyleBackColor = True
        '
        'btnMTEKFI
        '
        Me.btnMTEKFI.Location = New System.Drawing.Point(15, 19)
        Me.btnMTEKFI.Name = "btnMTEKFI"
        Me.btnMTEKFI.Size = New System.Drawing.Size(62, 22)
        Me.btnMTEKFI.TabIndex = 0
        Me.btnMTEKFI.Text = "KFI"
        Me.btnMTEKFI.UseVisualStyleBackColor = True
        '
        'txtOffPanel
        '
        Me.txtOffPanel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtOffPanel.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.txtOffPanel.Location = New System.Drawing.Point(184, 229)
        Me.txtOffPanel.Name = "txtOffPanel"
        Me.txtOffPanel.Size = New System.Drawing.Size(88, 21)
        Me.txtOffPanel.TabIndex = 9
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(8, 232)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(112, 16)
        Me.Label61.TabIndex = 8
        Me.Label61.Text = "Off Panel Lender"
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(391, 132)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(128, 16)
        Me.Label59.TabIndex = 16
        Me.Label59.Text = "Target Exchange Date"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(8, 84)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(171, 21)
        Me.Label57.TabIndex = 9
        Me.Label57.Text = "Survey Date "
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(8, 132)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(171, 16)
        Me.Label53.TabIndex = 13
        Me.Label53.Text = "Exchange Date"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(8, 108)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(171, 15)
        Me.Label50.TabIndex = 11
        Me.Label50.Text = "Offered Date"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 183)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(171, 15)
        Me.Label38.TabIndex = 19
        Me.Label38.Text = "End Date (Redeemed Date)"
        '
        'MortAccNo
        '
        Me.MortAccNo.Location = New System.Drawing.Point(184, 207)
        Me.MortAccNo.MaxLength = 50
        Me.MortAccNo.Name = "MortAccNo"
        Me.MortAccNo.Size = New System.Drawing.Size(160, 20)
        Me.MortAccNo.TabIndex = 8
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 207)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(192, 16)
        Me.Label34.TabIndex = 21
        Me.Label34.Text = "Mortgage Account no."
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 156)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(171, 24)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "Completion Date"
        '
        'AppMethod
        '
        Me.AppMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AppMethod.Items.AddRange(New Object() {"", "Lender Website", "MTE", "Post", "Telephone"})
        Me.AppMethod.Location = New System.Drawing.Point(184, 59)
        Me.AppMethod.Name = "AppMethod"
        Me.AppMethod.Size = New System.Drawing.Size(128, 21)
        Me.AppMethod.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 62)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(171, 16)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Application Method"
        '
        'lblMortAppDate
        '
        Me.lblMortAppDate.Location = New System.Drawing.Point(8, 40)
        Me.lblMortAppDate.Name = "lblMortAppDate"
        Me.lblMortAppDate.Size = New System.Drawing.Size(171, 16)
        Me.lblMortAppDate.TabIndex = 2
        Me.lblMortAppDate.Text = "Application Date"
        '
        'OfferCont
        '
        Me.OfferCont.Location = New System.Drawing.Point(96, 256)
        Me.OfferCont.Multiline = True
        Me.OfferCont.Name = "OfferCont"
        Me.OfferCont.Size = New System.Drawing.Size(592, 48)
        Me.OfferCont.TabIndex = 18
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 256)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 16)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "Offer Conditions"
        '
        'SubmisRef
        '
        Me.SubmisRef.Location = New System.Drawing.Point(185, 12)
        Me.SubmisRef.Name = "SubmisRef"
        Me.SubmisRef.Size = New System.Drawing.Size(160, 20)
        Me.SubmisRef.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(8, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(192, 16)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Application/Submission Reference"
        '
        'btnEnForm
        '
        Me.btnEnForm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnForm.Location = New System.Drawing.Point(538, 226)
        Me.btnEnForm.Name = "btnEnForm"
        Me.btnEnForm.Size = New System.Drawing.Size(144, 24)
        Me.btnEnForm.TabIndex = 17
        Me.btnEnForm.Text = "Transfer data to EnForms"
        Me.btnEnForm.Visible = False
        '
        'NotTakenUpDateLookup
        '
        Me.NotTakenUpDateLookup.BackColor = System.Drawing.Color.Transparent
        Me.NotTakenUpDateLookup.DateString = ""
        Me.NotTakenUpDateLookup.DisplayTime = False
        Me.NotTakenUpDateLookup.DontAllowFutureDates = True
        Me.NotTakenUpDateLookup.FutureDate = False
        Me.NotTakenUpDateLookup.Location = New System.Drawing.Point(538, 180)
        Me.NotTakenUpDateLookup.Name = "NotTakenUpDateLookup"
        Me.NotTakenUpDateLookup.NotMoreThan12MonthsAgo = False
        Me.NotTakenUpDateLookup.Size = New System.Drawing.Size(128, 24)
        Me.NotTakenUpDateLookup.TabIndex = 15
        '
        'dteTargetCompletion
        '
        Me.dteTargetCompletion.BackColor = System.Drawing.Color.Transparent
        Me.dteTargetCompletion.DateString = ""
        Me.dteTargetCompletion.DisplayTime = False
        Me.dteTargetCompletion.DontAllowFutureDates = False
        Me.dteTargetCompletion.FutureDate = False
        Me.dteTargetCompletion.Location = New System.Drawing.Point(538, 156)
        Me.dteTargetCompletion.Name = "dteTargetCompletion"
        Me.dteTargetCompletion.NotMoreThan12MonthsAgo = False
        Me.dteTargetCompletion.Size = New System.Drawing.Size(128, 24)
        Me.dteTargetCompletion.TabIndex = 14
        '
        'dteTargetOffered
        '
        Me.dteTargetOffered.BackColor = System.Drawing.Color.Transparent
        Me.dteTargetOffered.DateString = ""
        Me.dteTargetOffered.DisplayTime = False
        Me.dteTargetOffered.DontAllowFutureDates = False
        Me.dteTargetOffered.FutureDate = False
        Me.dteTargetOffered.Location = New System.Drawing.Point(538, 108)
        Me.dteTargetOffered.Name = "dteTargetOffered"
        Me.dteTargetOffered.NotMoreThan12MonthsAgo = False
        Me.dteTargetOffered.Size = New System.Drawing.Size(128, 24)
        Me.dteTargetOffered.TabIndex = 12
        '
        'dteTargetExchange
        '
        Me.dteTargetExchange.BackColor = System.Drawing.Color.Transparent
        Me.dteTargetExchange.DateString = ""
        Me.dteTargetExchange.DisplayTime = False
        Me.dteTargetExchange.DontAllowFutureDates = False
        Me.dteTargetExchange.FutureDate = False
        Me.dteTargetExchange.Location = New System.Drawing.Point(538, 132)
        Me.dteTargetExchange.Name = "dteTargetExchange"
        Me.dteTargetExchange.NotMoreThan12MonthsAgo = False
        Me.dteTargetExchange.Size = New System.Drawing.Size(128, 24)
        Me.dteTargetExchange.TabIndex = 13
        '
        'dteSurveyDate
        '
        Me.dteSurveyDate.BackColor = System.Drawing.Color.Transparent
        Me.dteSurveyDate.DateString = ""
        Me.dteSurveyDate.DisplayTime = False
        Me.dteSurveyDate.DontAllowFutureDates = False
        Me.dteSurveyDate.FutureDate = False
        Me.dteSurveyDate.Location = New System.Drawing.Point(184, 84)
        Me.dteSurveyDate.Name = "dteSurveyDate"
        Me.dteSurveyDate.NotMoreThan12MonthsAgo = False
        Me.dteSurveyDate.Size = New System.Drawing.Size(200, 24)
        Me.dteSurveyDate.TabIndex = 3
        '
        'mEndDate
        '
        Me.mEndDate.BackColor = System.Drawing.Color.Transparent
        Me.mEndDate.DateString = ""
        Me.mEndDate.DisplayTime = False
        Me.mEndDate.DontAllowFutureDates = False
        Me.mEndDate.FutureDate = False
        Me.mEndDate.Location = New System.Drawing.Point(185, 183)
        Me.mEndDate.Name = "mEndDate"
        Me.mEndDate.NotMoreThan12MonthsAgo = False
        Me.mEndDate.Size = New System.Drawing.Size(200, 24)
        Me.mEndDate.TabIndex = 7
        '
        'CompletDate
        '
        Me.CompletDate.BackColor = System.Drawing.Color.Transparent
        Me.CompletDate.DateString = ""
        Me.CompletDate.DisplayTime = False
        Me.CompletDate.DontAllowFutureDates = False
        Me.CompletDate.FutureDate = False
        Me.CompletDate.Location = New System.Drawing.Point(185, 156)
        Me.CompletDate.Name = "CompletDate"
        Me.CompletDate.NotMoreThan12MonthsAgo = False
        Me.CompletDate.Size = New System.Drawing.Size(200, 24)
        Me.CompletDate.TabIndex = 6
        '
        'txtExchange
        '
        Me.txtExchange.BackColor = System.Drawing.Color.Transparent
        Me.txtExchange.DateString = ""
        Me.txtExchange.DisplayTime = False
        Me.txtExchange.DontAllowFutureDates = False
        Me.txtExchange.FutureDate = False
        Me.txtExchange.Location = New System.Drawing.Point(185, 132)
        Me.txtExchange.Name = "txtExchange"
        Me.txtExchange.NotMoreThan12MonthsAgo = False
        Me.txtExchange.Size = New System.Drawing.Size(200, 24)
        Me.txtExchange.TabIndex = 5
        '
        'txtOffered
        '
        Me.txtOffered.BackColor = System.Drawing.Color.Transparent
        Me.txtOffered.DateString = ""
        Me.txtOffered.DisplayTime = False
        Me.txtOffered.DontAllowFutureDates = False
        Me.txtOffered.FutureDate = False
        Me.txtOffered.Location = New System.Drawing.Point(185, 108)
        Me.txtOffered.Name = "txtOffered"
        Me.txtOffered.NotMoreThan12MonthsAgo = False
        Me.txtOffered.Size = New System.Drawing.Size(200, 24)
        Me.txtOffered.TabIndex = 4
        '
        'AppDate
        '
        Me.AppDate.BackColor = System.Drawing.Color.Transparent
        Me.AppDate.DateString = ""
        Me.AppDate.DisplayTime = False
        Me.AppDate.DontAllowFutureDates = False
        Me.AppDate.FutureDate = False
        Me.AppDate.Location = New System.Drawing.Point(185, 35)
        Me.AppDate.Name = "AppDate"
        Me.AppDate.NotMoreThan12MonthsAgo = False
        Me.AppDate.Size = New System.Drawing.Size(186, 22)
        Me.AppDate.TabIndex = 1
        '
        'CostsTab
        '
        Me.CostsTab.Controls.Add(Me.txtRate)
        Me.CostsTab.Controls.Add(Me.Label46)
        Me.CostsTab.Controls.Add(Me.Label41)
        Me.CostsTab.Controls.Add(Me.RateType)
        Me.CostsTab.Controls.Add(Me.Label14)
        Me.CostsTab.Controls.Add(Me.MortProdDes)
        Me.CostsTab.Controls.Add(Me.Label49)
        Me.CostsTab.Controls.Add(Me.Portable)
        Me.CostsTab.Controls.Add(Me.Label48)
        Me.CostsTab.Controls.Add(Me.Label47)
        Me.CostsTab.Controls.Add(Me.ERC)
        Me.CostsTab.Controls.Add(Me.Label42)
        Me.CostsTab.Controls.Add(Me.MortgageMonthlyCost)
        Me.CostsTab.Controls.Add(Me.RateEndDate)
        Me.CostsTab.Location = New System.Drawing.Point(4, 22)
        Me.CostsTab.Name = "CostsTab"
        Me.CostsTab.Size = New System.Drawing.Size(696, 331)
        Me.CostsTab.TabIndex = 2
        Me.CostsTab.Text = "Costs"
        '
        'txtRate
        '
        Me.txtRate.DecimalPlaces = 2
        Me.txtRate.ForeColor = System.Drawing.Color.Black
        Me.txtRate.Location = New System.Drawing.Point(288, 48)
        Me.txtRate.MaxLength = 6
        Me.txtRate.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Readonly = False
        Me.txtRate.Size = New System.Drawing.Size(56, 20)
        Me.txtRate.TabIndex = 7
        Me.txtRate.Text = "0.00"
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRate.Value = 0
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(216, 48)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 16)
        Me.Label46.TabIndex = 6
        Me.Label46.Text = "Initial Rate %"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(376, 48)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 13)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "Initial Rate expire Date"
        '
        'RateType
        '
        Me.RateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RateType.Items.AddRange(New Object() {"", "Fixed", "Discount", "Capped", "Tracker", "Variable", "Libor"})
        Me.RateType.Location = New System.Drawing.Point(80, 48)
        Me.RateType.Name = "RateType"
        Me.RateType.Size = New System.Drawing.Size(112, 21)
        Me.RateType.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Rate Type"
        '
        'MortProdDes
        '
        Me.MortProdDes.Location = New System.Drawing.Point(16, 176)
        Me.MortProdDes.Multiline = True
        Me.MortProdDes.Name = "MortProdDes"
        Me.MortProdDes.Size = New System.Drawing.Size(656, 112)
        Me.MortProdDes.TabIndex = 13
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(16, 160)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 16)
        Me.Label49.TabIndex = 12
        Me.Label49.Text = "Product Description"
        '
        'Portable
        '
        Me.Portable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Portable.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.Portable.Location = New System.Drawing.Point(312, 16)
        Me.Portable.Name = "Portable"
        Me.Portable.Size = New System.Drawing.Size(112, 21)
        Me.Portable.TabIndex = 3
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(248, 16)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(88, 13)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Portable"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(16, 16)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(112, 13)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Initial Monthly Cost £"
        '
        'ERC
        '
        Me.ERC.Location = New System.Drawing.Point(16, 112)
        Me.ERC.Multiline = True
        Me.ERC.Name = "ERC"
        Me.ERC.Size = New System.Drawing.Size(656, 40)
        Me.ERC.TabIndex = 11
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(16, 96)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(148, 13)
        Me.Label42.TabIndex = 10
        Me.Label42.Text = "Early repayment charge"
        '
        'MortgageMonthlyCost
        '
        Me.MortgageMonthlyCost.DecimalPlaces = 2
        Me.MortgageMonthlyCost.ForeColor = System.Drawing.Color.Black
        Me.MortgageMonthlyCost.Location = New System.Drawing.Point(128, 16)
        Me.MortgageMonthlyCost.MaxLength = 20
        Me.MortgageMonthlyCost.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MortgageMonthlyCost.Name = "MortgageMonthlyCost"
        Me.MortgageMonthlyCost.Readonly = False
        Me.MortgageMonthlyCost.Size = New System.Drawing.Size(96, 20)
        Me.MortgageMonthlyCost.TabIndex = 1
        Me.MortgageMonthlyCost.Text = "0.00"
        Me.MortgageMonthlyCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MortgageMonthlyCost.Value = 0
        '
        'RateEndDate
        '
        Me.RateEndDate.BackColor = System.Drawing.Color.Transparent
        Me.RateEndDate.DateString = ""
        Me.RateEndDate.DisplayTime = False
        Me.RateEndDate.DontAllowFutureDates = False
        Me.RateEndDate.FutureDate = False
        Me.RateEndDate.Location = New System.Drawing.Point(496, 48)
        Me.RateEndDate.Name = "RateEndDate"
        Me.RateEndDate.NotMoreThan12MonthsAgo = False
        Me.RateEndDate.Size = New System.Drawing.Size(100, 24)
        Me.RateEndDate.TabIndex = 9
        '
        'PropTab
        '
        Me.PropTab.Controls.Add(Me.ContactSurveyor)
        Me.PropTab.Controls.Add(Me.Label12)
        Me.PropTab.Controls.Add(Me.Label13)
        Me.PropTab.Controls.Add(Me.EAContact)
        Me.PropTab.Controls.Add(Me.MortProperty)
        Me.PropTab.Location = New System.Drawing.Point(4, 22)
        Me.PropTab.Name = "PropTab"
        Me.PropTab.Size = New System.Drawing.Size(696, 331)
        Me.PropTab.TabIndex = 3
        Me.PropTab.Text = "Property"
        '
        'ContactSurveyor
        '
        Me.ContactSurveyor.ContactRef = ""
        Me.ContactSurveyor.ContactType = "Surveyor"
        Me.ContactSurveyor.Location = New System.Drawing.Point(16, 272)
        Me.ContactSurveyor.Name = "ContactSurveyor"
        Me.ContactSurveyor.ProductID = Nothing
        Me.ContactSurveyor.Size = New System.Drawing.Size(624, 32)
        Me.ContactSurveyor.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 256)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Surveyor"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 16)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Estate Agent"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EAContact
        '
        Me.EAContact.ContactRef = ""
        Me.EAContact.ContactType = "Estate Agent"
        Me.EAContact.Location = New System.Drawing.Point(16, 216)
        Me.EAContact.Name = "EAContact"
        Me.EAContact.ProductID = Nothing
        Me.EAContact.Size = New System.Drawing.Size(624, 32)
        Me.EAContact.TabIndex = 2
        '
        'MortProperty
        '
        Me.MortProperty.Location = New System.Drawing.Point(8, 0)
        Me.MortProperty.Name = "MortProperty"
        Me.MortProperty.Size = New System.Drawing.Size(448, 200)
        Me.MortProperty.TabIndex = 0
        '
        'MortContactTab
        '
        Me.MortContactTab.Controls.Add(Me.Label21)
        Me.MortContactTab.Controls.Add(Me.ContactPackager)
        Me.MortContactTab.Controls.Add(Me.Label11)
        Me.MortContactTab.Controls.Add(Me.Label10)
        Me.MortContactTab.Controls.Add(Me.ContactLender)
        Me.MortContactTab.Controls.Add(Me.ContactSolicitor)
        Me.MortContactTab.Controls.Add(Me.Proccessing)
        Me.MortContactTab.Location = New System.Drawing.Point(4, 22)
        Me.MortContactTab.Name = "MortContactTab"
        Me.MortContactTab.Size = New System.Drawing.Size(696, 331)
        Me.MortContactTab.TabIndex = 4
        Me.MortContactTab.Text = "Contacts"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(16, 124)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 16)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Packager"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContactPackager
        '
        Me.ContactPackager.ContactRef = ""
        Me.ContactPackager.ContactType = "Packager"
        Me.ContactPackager.Location = New System.Drawing.Point(16, 140)
        Me.ContactPackager.Name = "ContactPackager"
        Me.ContactPackager.ProductID = Nothing
        Me.ContactPackager.Size = New System.Drawing.Size(624, 32)
        Me.ContactPackager.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 16)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Solicitor"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Lender"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContactLender
        '
        Me.ContactLender.ContactRef = ""
        Me.ContactLender.ContactType = "Provider"
        Me.ContactLender.Location = New System.Drawing.Point(16, 24)
        Me.ContactLender.Name = "ContactLender"
        Me.ContactLender.ProductID = Nothing
        Me.ContactLender.Size = New System.Drawing.Size(624, 32)
        Me.ContactLender.TabIndex = 1
        '
        'ContactSolicitor
        '
        Me.ContactSolicitor.ContactRef = ""
        Me.ContactSolicitor.ContactType = "Solicitor"
        Me.ContactSolicitor.Location = New System.Drawing.Point(16, 80)
        Me.ContactSolicitor.Name = "ContactSolicitor"
        Me.ContactSolicitor.ProductID = Nothing
        Me.ContactSolicitor.Size = New System.Drawing.Size(624, 32)
        Me.ContactSolicitor.TabIndex = 3
        '
        'Proccessing
        '
        Me.Proccessing.AdvisorRef = Nothing
        Me.Proccessing.Location = New System.Drawing.Point(16, 176)
        Me.Proccessing.Name = "Proccessing"
        Me.Proccessing.ProductID = Nothing
        Me.Proccessing.Size = New System.Drawing.Size(576, 152)
        Me.Proccessing.TabIndex = 5
        '
        'CaseFeesTab
        '
        Me.CaseFeesTab.Controls.Add(Me.EnterValuation)
        Me.CaseFeesTab.Controls.Add(Me.btnDeleteCaseFee)
        Me.CaseFeesTab.Controls.Add(Me.btnEditCaseFee)
        Me.CaseFeesTab.Controls.Add(Me.btnNewCaseFee)
        Me.CaseFeesTab.Controls.Add(Me.CaseAccGrid)
        Me.CaseFeesTab.Location = New System.Drawing.Point(4, 22)
        Me.CaseFeesTab.Name = "CaseFeesTab"
        Me.CaseFeesTab.Size = New System.Drawing.Size(696, 331)
        Me.CaseFeesTab.TabIndex = 5
        Me.CaseFeesTab.Text = "Case Accounts"
        '
        'EnterValuation
        '
        Me.EnterValuation.Enabled = False
        Me.EnterValuation.Location = New System.Drawing.Point(15, 216)
        Me.EnterValuation.Name = "EnterValuation"
        Me.EnterValuation.Size = New System.Drawing.Size(216, 24)
        Me.EnterValuation.TabIndex = 4
        Me.EnterValuation.Text = "Enter Valuation Into Case Accounts"
        Me.EnterValuation.UseVisualStyleBackColor = True
        '
        'btnDeleteCaseFee
        '
        Me.btnDeleteCaseFee.Location = New System.Drawing.Point(380, 216)
        Me.btnDeleteCaseFee.Name = "btnDeleteCaseFee"
        Me.btnDeleteCaseFee.Size = New System.Drawing.Size(96, 24)
        Me.btnDeleteCaseFee.TabIndex = 3
        Me.btnDeleteCaseFee.Text = "Delete"
        Me.btnDeleteCaseFee.UseVisualStyleBackColor = True
        '
        'btnEditCaseFee
        '
        Me.btnEditCaseFee.Location = New System.Drawing.Point(482, 216)
        Me.btnEditCaseFee.Name = "btnEditCaseFee"
        Me.btnEditCaseFee.Size = New System.Drawing.Size(96, 24)
        Me.btnEditCaseFee.TabIndex = 2
        Me.btnEditCaseFee.Text = "Edit"
        Me.btnEditCaseFee.UseVisualStyleBackColor = True
        '
        'btnNewCaseFee
        '
        Me.btnNewCaseFee.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNewCaseFee.Location = New System.Drawing.Point(584, 216)
        Me.btnNewCaseFee.Name = "btnNewCaseFee"
        Me.btnNewCaseFee.Size = New System.Drawing.Size(96, 24)
        Me.btnNewCaseFee.TabIndex = 1
        Me.btnNewCaseFee.Text = "New"
        '
        'CaseAccGrid
        '
        Me.CaseAccGrid.CaptionVisible = False
        Me.CaseAccGrid.DataMember = ""
        Me.CaseAccGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.CaseAccGrid.Location = New System.Drawing.Point(16, 24)
        Me.CaseAccGrid.Name = "CaseAccGrid"
        Me.CaseAccGrid.ReadOnly = True
        Me.CaseAccGrid.Size = New System.Drawing.Size(664, 184)
        Me.CaseAccGrid.TabIndex = 0
        Me.CaseAccGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.FeesTableStyle})
        '
        'FeesTableStyle
        '
        Me.FeesTableStyle.DataGrid = Me.CaseAccGrid
        Me.FeesTableStyle.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn9, Me.DataGridTextBoxColumn10, Me.DataGridTextBoxColumn11, Me.DataGridTextBoxColumn12, Me.DataGridTextBoxColumn13, Me.DataGridTextBoxColumn14, Me.DataGridTextBoxColumn15})
        Me.FeesTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.FeesTableStyle.MappingName = "ClientProductAcc"
        Me.FeesTableStyle.ReadOnly = True
        Me.FeesTableStyle.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn9
        '
        Me.DataGridTextBoxColumn9.Format = ""
        Me.DataGridTextBoxColumn9.FormatInfo = Nothing
        Me.DataGridTextBoxColumn9.HeaderText = "UID"
        Me.DataGridTextBoxColumn9.MappingName = "UID"
        Me.DataGridTextBoxColumn9.Width = 0
        '
        'DataGridTextBoxColumn10
        '
        Me.DataGridTextBoxColumn10.Format = ""
        Me.DataGridTextBoxColumn10.FormatInfo = Nothing
        Me.DataGridTextBoxColumn10.HeaderText = "Date"
        Me.DataGridTextBoxColumn10.MappingName = "TransactionDate"
        Me.DataGridTextBoxColumn10.NullText = "Today"
        Me.DataGridTextBoxColumn10.Width = 95
        '
        'DataGridTextBoxColumn11
        '
        Me.DataGridTextBoxColumn11.Format = ""
        Me.DataGridTextBoxColumn11.FormatInfo = Nothing
        Me.DataGridTextBoxColumn11.HeaderText = "Type"
        Me.DataGridTextBoxColumn11.MappingName = "TransType"
        Me.DataGridTextBoxColumn11.Width = 110
        '
        'DataGridTextBoxColumn12
        '
        Me.DataGridTextBoxColumn12.Format = "0.00"
        Me.DataGridTextBoxColumn12.FormatInfo = Nothing
        Me.DataGridTextBoxColumn12.HeaderText = "Credit £"
        Me.DataGridTextBoxColumn12.MappingName = "CreditAmount"
        Me.DataGridTextBoxColumn12.NullText = ""
        Me.DataGridTextBoxColumn12.Width = 75
        '
        'DataGridTextBoxColumn13
        '
        Me.DataGridTextBoxColumn13.Format = "0.00"
        Me.DataGridTextBoxColumn13.FormatInfo = Nothing
        Me.DataGridTextBoxColumn13.HeaderText = "Debit £"
        Me.DataGridTextBoxColumn13.MappingName = "DebitAmount"
        Me.DataGridTextBoxColumn13.NullText = ""
        Me.DataGridTextBoxColumn13.Width = 75
        '
        'DataGridTextBoxColumn14
        '
        Me.DataGridTextBoxColumn14.Format = ""
        Me.DataGridTextBoxColumn14.FormatInfo = Nothing
        Me.DataGridTextBoxColumn14.HeaderText = "Payment Method"
        Me.DataGridTextBoxColumn14.MappingName = "PaymentMethod"
        Me.DataGridTextBoxColumn14.Width = 95
        '
        'DataGridTextBoxColumn15
        '
        Me.DataGridTextBoxColumn15.Format = ""
        Me.DataGridTextBoxColumn15.FormatInfo = Nothing
        Me.DataGridTextBoxColumn15.HeaderText = "Notes"
        Me.DataGridTextBoxColumn15.MappingName = "Notes"
        Me.DataGridTextBoxColumn15.NullText = ""
        Me.DataGridTextBoxColumn15.Width = 105
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Mte1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(696, 331)
        Me.TabPage1.TabIndex = 6
        Me.TabPage1.Text = "MTE"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Mte1
        '
        Me.Mte1.Location = New System.Drawing.Point(6, 9)
        Me.Mte1.Name = "Mte1"
        Me.Mte1.Size = New System.Drawing.Size(684, 295)
        Me.Mte1.TabIndex = 0
        '
        'AdminTab
        '
        Me.AdminTab.Controls.Add(Me.WorkList)
        Me.AdminTab.Location = New System.Drawing.Point(4, 22)
        Me.AdminTab.Name = "AdminTab"
        Me.AdminTab.Size = New System.Drawing.Size(704, 368)
        Me.AdminTab.TabIndex = 0
        Me.AdminTab.Text = "Work List"
        '
        'WorkList
        '
        Me.WorkList.AutoHideBar = False
        Me.WorkList.Location = New System.Drawing.Point(8, 16)
        Me.WorkList.Name = "WorkList"
        Me.WorkList.ProductID = Nothing
        Me.WorkList.Size = New System.Drawing.Size(688, 341)
        Me.WorkList.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        '
        'TasksTab
        '
        Me.TasksTab.Controls.Add(Me.ViewTaskListAdmin1)
        Me.TasksTab.Location = New System.Drawing.Point(4, 22)
        Me.TasksTab.Name = "TasksTab"
        Me.TasksTab.Size = New System.Drawing.Size(704, 368)
        Me.TasksTab.TabIndex = 4
        Me.TasksTab.Text = "Tasks and Diary"
        '
        'ViewTaskListAdmin1
        '
        Me.ViewTaskListAdmin1.Location = New System.Drawing.Point(3, 5)
        Me.ViewTaskListAdmin1.Name = "ViewTaskListAdmin1"
        Me.ViewTaskListAdmin1.ProductId = ""
        Me.ViewTaskListAdmin1.ReadOnly = False
        Me.ViewTaskListAdmin1.Size = New System.Drawing.Size(697, 340)
        Me.ViewTaskListAdmin1.TabIndex = 0
        '
        'NotesTab
        '
        Me.NotesTab.Controls.Add(Me.Notes1)
        Me.NotesTab.Location = New System.Drawing.Point(4, 22)
        Me.NotesTab.Name = "NotesTab"
        Me.NotesTab.Size = New System.Drawing.Size(704, 368)
        Me.NotesTab.TabIndex = 5
        Me.NotesTab.Text = "Notes"
        '
        'Notes1
        '
        Me.Notes1.AllowFilteringWhenReadOnly = False
        Me.Notes1.Location = New System.Drawing.Point(8, 8)
        Me.Notes1.Name = "Notes1"
        Me.Notes1.NotesContext = crm.Notes.NotesContextEnum.Portfolio
        Me.Notes1.ReadOnly = True
        Me.Notes1.Size = New System.Drawing.Size(688, 328)
        Me.Notes1.TabIndex = 0
        '
        'ComisTab
        '
        Me.ComisTab.Controls.Add(Me.txtIntroGrade)
        Me.ComisTab.Controls.Add(Me.Label63)
        Me.ComisTab.Controls.Add(Me.Label43)
        Me.ComisTab.Controls.Add(Me.GroupBox5)
        Me.ComisTab.Controls.Add(Me.OpenCom)
        Me.ComisTab.Controls.Add(Me.NewCom)
        Me.ComisTab.Controls.Add(Me.ComsGrid)
        Me.ComisTab.Controls.Add(Me.Introducer)
        Me.ComisTab.Location = New System.Drawing.Point(4, 22)
        Me.ComisTab.Name = "ComisTab"
        Me.ComisTab.Size = New System.Drawing.Size(704, 368)
        Me.ComisTab.TabIndex = 3
        Me.ComisTab.Text = "Commission"
        '
        'txtIntroGrade
        '
        Me.txtIntroGrade.Location = New System.Drawing.Point(656, 272)
        Me.txtIntroGrade.MaxLength = 3
        Me.txtIntroGrade.Name = "txtIntroGrade"
        Me.txtIntroGrade.Size = New System.Drawing.Size(24, 20)
        Me.txtIntroGrade.TabIndex = 4
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(552, 272)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(104, 16)
        Me.Label63.TabIndex = 6
        Me.Label63.Text = "Introduction Grade"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(8, 304)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(60, 16)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = "Introducer"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtAdvisor2Payment)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.txtAdvisor1Payment)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.txtIntroAmount)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.lblRemainTot)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.lblAdvisorTot)
        Me.GroupBox5.Controls.Add(Me.lblIntroTot)
        Me.GroupBox5.Controls.Add(Me.IntroSplit)
        Me.GroupBox5.Controls.Add(Me.Advisor2)
        Me.GroupBox5.Controls.Add(Me.Advisor2Split)
        Me.GroupBox5.Controls.Add(Me.Advisor)
        Me.GroupBox5.Controls.Add(Me.AdvisorSplit)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Location = New System.Drawing.Point(11, 175)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(541, 113)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Splits"
        '
        'txtAdvisor2Payment
        '
        Me.txtAdvisor2Payment.DecimalPlaces = 2
        Me.txtAdvisor2Payment.ForeColor = System.Drawing.Color.Black
        Me.txtAdvisor2Payment.Location = New System.Drawing.Point(245, 65)
        Me.txtAdvisor2Payment.MaxLength = 9
        Me.txtAdvisor2Payment.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAdvisor2Payment.Name = "txtAdvisor2Payment"
        Me.txtAdvisor2Payment.Readonly = False
        Me.txtAdvisor2Payment.Size = New System.Drawing.Size(56, 20)
        Me.txtAdvisor2Payment.TabIndex = 15
        Me.txtAdvisor2Payment.Text = "0.00"
        Me.txtAdvisor2Payment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAdvisor2Payment.Value = 0
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(229, 69)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(20, 16)
        Me.Label44.TabIndex = 31
        Me.Label44.Text = "£"
        '
        'txtAdvisor1Payment
        '
        Me.txtAdvisor1Payment.DecimalPlaces = 2
        Me.txtAdvisor1Payment.ForeColor = System.Drawing.Color.Black
        Me.txtAdvisor1Payment.Location = New System.Drawing.Point(245, 41)
        Me.txtAdvisor1Payment.MaxLength = 9
        Me.txtAdvisor1Payment.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAdvisor1Payment.Name = "txtAdvisor1Payment"
        Me.txtAdvisor1Payment.Readonly = False
        Me.txtAdvisor1Payment.Size = New System.Drawing.Size(56, 20)
        Me.txtAdvisor1Payment.TabIndex = 11
        Me.txtAdvisor1Payment.Text = "0.00"
        Me.txtAdvisor1Payment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAdvisor1Payment.Value = 0
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(229, 42)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(20, 16)
        Me.Label40.TabIndex = 30
        Me.Label40.Text = "£"
        '
        'txtIntroAmount
        '
        Me.txtIntroAmount.DecimalPlaces = 2
        Me.txtIntroAmount.ForeColor = System.Drawing.Color.Black
        Me.txtIntroAmount.Location = New System.Drawing.Point(245, 16)
        Me.txtIntroAmount.MaxLength = 9
        Me.txtIntroAmount.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtIntroAmount.Name = "txtIntroAmount"
        Me.txtIntroAmount.Readonly = False
        Me.txtIntroAmount.Size = New System.Drawing.Size(56, 20)
        Me.txtIntroAmount.TabIndex = 6
        Me.txtIntroAmount.Text = "0.00"
        Me.txtIntroAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIntroAmount.Value = 0
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(229, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "£"
        '
        'lblRemainTot
        '
        Me.lblRemainTot.Location = New System.Drawing.Point(381, 88)
        Me.lblRemainTot.Name = "lblRemainTot"
        Me.lblRemainTot.Size = New System.Drawing.Size(98, 16)
        Me.lblRemainTot.TabIndex = 18
        Me.lblRemainTot.Text = "%"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(381, 64)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 16)
        Me.Label23.TabIndex = 16
        Me.Label23.Text = "%"
        '
        'lblAdvisorTot
        '
        Me.lblAdvisorTot.Location = New System.Drawing.Point(381, 39)
        Me.lblAdvisorTot.Name = "lblAdvisorTot"
        Me.lblAdvisorTot.Size = New System.Drawing.Size(88, 16)
        Me.lblAdvisorTot.TabIndex = 12
        Me.lblAdvisorTot.Text = "%"
        '
        'lblIntroTot
        '
        Me.lblIntroTot.Location = New System.Drawing.Point(381, 16)
        Me.lblIntroTot.Name = "lblIntroTot"
        Me.lblIntroTot.Size = New System.Drawing.Size(88, 16)
        Me.lblIntroTot.TabIndex = 8
        Me.lblIntroTot.Text = "%"
        '
        'IntroSplit
        '
        Me.IntroSplit.DecimalPlaces = 2
        Me.IntroSplit.ForeColor = System.Drawing.Color.Black
        Me.IntroSplit.Location = New System.Drawing.Point(317, 16)
        Me.IntroSplit.MaxLength = 5
        Me.IntroSplit.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.IntroSplit.Name = "IntroSplit"
        Me.IntroSplit.Readonly = False
        Me.IntroSplit.Size = New System.Drawing.Size(56, 20)
        Me.IntroSplit.TabIndex = 7
        Me.IntroSplit.Text = "0.00"
        Me.IntroSplit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IntroSplit.Value = 0
        '
        'Advisor2
        '
        Me.Advisor2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Advisor2.Items.AddRange(New Object() {""})
        Me.Advisor2.Location = New System.Drawing.Point(86, 64)
        Me.Advisor2.Name = "Advisor2"
        Me.Advisor2.Size = New System.Drawing.Size(128, 21)
        Me.Advisor2.TabIndex = 14
        '
        'Advisor2Split
        '
        Me.Advisor2Split.DecimalPlaces = 2
        Me.Advisor2Split.ForeColor = System.Drawing.Color.Black
        Me.Advisor2Split.Location = New System.Drawing.Point(317, 64)
        Me.Advisor2Split.MaxLength = 6
        Me.Advisor2Split.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Advisor2Split.Name = "Advisor2Split"
        Me.Advisor2Split.Readonly = False
        Me.Advisor2Split.Size = New System.Drawing.Size(56, 20)
        Me.Advisor2Split.TabIndex = 16
        Me.Advisor2Split.Text = "0.00"
        Me.Advisor2Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Advisor2Split.Value = 0
        '
        'Advisor
        '
        Me.Advisor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Advisor.Items.AddRange(New Object() {""})
        Me.Advisor.Location = New System.Drawing.Point(86, 40)
        Me.Advisor.Name = "Advisor"
        Me.Advisor.Size = New System.Drawing.Size(128, 21)
        Me.Advisor.TabIndex = 10
        '
        'AdvisorSplit
        '
        Me.AdvisorSplit.DecimalPlaces = 2
        Me.AdvisorSplit.ForeColor = System.Drawing.Color.Black
        Me.AdvisorSplit.Location = New System.Drawing.Point(317, 39)
        Me.AdvisorSplit.MaxLength = 6
        Me.AdvisorSplit.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.AdvisorSplit.Name = "AdvisorSplit"
        Me.AdvisorSplit.Readonly = False
        Me.AdvisorSplit.Size = New System.Drawing.Size(56, 20)
        Me.AdvisorSplit.TabIndex = 12
        Me.AdvisorSplit.Text = "0.00"
        Me.AdvisorSplit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AdvisorSplit.Value = 0
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 88)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(112, 16)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "Remaining to firm"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 64)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 16)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "2nd Advisor"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 16)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Advisor"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 16)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Introducer"
        '
        'OpenCom
        '
        Me.OpenCom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenCom.Location = New System.Drawing.Point(416, 144)
        Me.OpenCom.Name = "OpenCom"
        Me.OpenCom.Size = New System.Drawing.Size(136, 24)
        Me.OpenCom.TabIndex = 1
        Me.OpenCom.Text = "Open Transaction"
        '
        'NewCom
        '
        Me.NewCom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewCom.Location = New System.Drawing.Point(560, 144)
        Me.NewCom.Name = "NewCom"
        Me.NewCom.Size = New System.Drawing.Size(136, 24)
        Me.NewCom.TabIndex = 2
        Me.NewCom.Text = "New Transaction"
        '
        'ComsGrid
        '
        Me.ComsGrid.CaptionText = "Payment Schedules"
        Me.ComsGrid.DataMember = ""
        Me.ComsGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ComsGrid.Location = New System.Drawing.Point(8, 16)
        Me.ComsGrid.Name = "ComsGrid"
        Me.ComsGrid.ReadOnly = True
        Me.ComsGrid.Size = New System.Drawing.Size(688, 120)
        Me.ComsGrid.TabIndex = 0
        Me.ComsGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.ComGridTableStyle})
        '
        'ComGridTableStyle
        '
        Me.ComGridTableStyle.DataGrid = Me.ComsGrid
        Me.ComGridTableStyle.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn7, Me.DataGridTextBoxColumn8, Me.DataGridBoolColumn2, Me.DataGridBoolColumn1})
        Me.ComGridTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ComGridTableStyle.MappingName = "Commissions"
        Me.ComGridTableStyle.ReadOnly = True
        Me.ComGridTableStyle.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "ID"
        Me.DataGridTextBoxColumn5.MappingName = "ID"
        Me.DataGridTextBoxColumn5.Width = 0
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = ""
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Description"
        Me.DataGridTextBoxColumn6.MappingName = "Description"
        Me.DataGridTextBoxColumn6.Width = 150
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = "£###,###.00"
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Gross Amount"
        Me.DataGridTextBoxColumn1.MappingName = "Gross_Amount"
        Me.DataGridTextBoxColumn1.Width = 101
        '
        'DataGridTextBoxColumn7
        '
        Me.DataGridTextBoxColumn7.Format = "£###,###.00"
        Me.DataGridTextBoxColumn7.FormatInfo = Nothing
        Me.DataGridTextBoxColumn7.HeaderText = "Net Amount"
        Me.DataGridTextBoxColumn7.MappingName = "Net_Amount"
        Me.DataGridTextBoxColumn7.NullText = ""
        Me.DataGridTextBoxColumn7.Width = 101
        '
        'DataGridTextBoxColumn8
        '
        Me.DataGridTextBoxColumn8.Format = ""
        Me.DataGridTextBoxColumn8.FormatInfo = Nothing
        Me.DataGridTextBoxColumn8.HeaderText = "Date Due"
        Me.DataGridTextBoxColumn8.MappingName = "Due_Date"
        Me.DataGridTextBoxColumn8.NullText = "(not set)"
        Me.DataGridTextBoxColumn8.Width = 101
        '
        'DataGridBoolColumn2
        '
        Me.DataGridBoolColumn2.HeaderText = "Renewal/Regular"
        Me.DataGridBoolColumn2.MappingName = "Renewal_Regular"
        Me.DataGridBoolColumn2.Width = 120
        '
        'DataGridBoolColumn1
        '
        Me.DataGridBoolColumn1.HeaderText = "Use Splits"
        Me.DataGridBoolColumn1.MappingName = "Process_Splits"
        Me.DataGridBoolColumn1.Width = 99
        '
        'Introducer
        '
        Me.Introducer.ContactRef = ""
        Me.Introducer.ContactType = "Introducer"
        Me.Introducer.Location = New System.Drawing.Point(72, 304)
        Me.Introducer.Name = "Introducer"
        Me.Introducer.ProductID = Nothing
        Me.Introducer.Size = New System.Drawing.Size(624, 32)
        Me.Introducer.TabIndex = 5
        '
        'tabs
        '
        Me.tabs.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabs.Controls.Add(Me.AdminTab)
        Me.tabs.Controls.Add(Me.ComisTab)
        Me.tabs.Controls.Add(Me.TasksTab)
        Me.tabs.Controls.Add(Me.Insure1)
        Me.tabs.Controls.Add(Me.MortTab)
        Me.tabs.Controls.Add(Me.NotesTab)
        Me.tabs.Controls.Add(Me.DocumentsTab)
        Me.tabs.Controls.Add(Me.ComplianceTab)
        Me.tabs.Controls.Add(Me.InvestTab)
        Me.tabs.Enabled = False
        Me.tabs.HotTrack = True
        Me.tabs.ItemSize = New System.Drawing.Size(92, 18)
        Me.tabs.Location = New System.Drawing.Point(8, 109)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(712, 394)
        Me.tabs.TabIndex = 11
        '
        'Insure1
        '
        Me.Insure1.Controls.Add(Me.insurancesubtab)
        Me.Insure1.Location = New System.Drawing.Point(4, 22)
        Me.Insure1.Name = "Insure1"
        Me.Insure1.Size = New System.Drawing.Size(704, 368)
        Me.Insure1.TabIndex = 1
        Me.Insure1.Text = "Insurance"
        '
        'insurancesubtab
        '
        Me.insurancesubtab.Controls.Add(Me.TermTab)
        Me.insurancesubtab.Controls.Add(Me.houseTab)
        Me.insurancesubtab.Controls.Add(Me.IncomeProtection)
        Me.insurancesubtab.Controls.Add(Me.MPPItab)
        Me.insurancesubtab.Controls.Add(Me.InsuranceMain)
        Me.insurancesubtab.Controls.Add(Me.BCProp)
        Me.insurancesubtab.Controls.Add(Me.TabInsuranceReplacement)
        Me.insurancesubtab.Location = New System.Drawing.Point(0, 5)
        Me.insurancesubtab.Name = "insurancesubtab"
        Me.insurancesubtab.SelectedIndex = 0
        Me.insurancesubtab.Size = New System.Drawing.Size(704, 336)
        Me.insurancesubtab.TabIndex = 0
        Me.insurancesubtab.Visible = False
        '
        'TermTab
        '
        Me.TermTab.Controls.Add(Me.GbTerm)
        Me.TermTab.Controls.Add(Me.ButtonInsuranceTermQuote)
        Me.TermTab.Location = New System.Drawing.Point(4, 22)
        Me.TermTab.Name = "TermTab"
        Me.TermTab.Size = New System.Drawing.Size(696, 310)
        Me.TermTab.TabIndex = 1
        Me.TermTab.Text = "Main"
        Me.TermTab.UseVisualStyleBackColor = True
        '
        'GbTerm
        '
        Me.GbTerm.Controls.Add(Me.CategoryComboBox)
        Me.GbTerm.Controls.Add(Me.CategoryLabel)
        Me.GbTerm.Controls.Add(Me.Label15)
        Me.GbTerm.Controls.Add(Me.CmbtermBy)
        Me.GbTerm.Controls.Add(Me.CmbTermBB)
        Me.GbTerm.Controls.Add(Me.Label20)
        Me.GbTerm.Controls.Add(Me.CiSumAssuredLabel)
        Me.GbTerm.Controls.Add(Me.Label35)
        Me.GbTerm.Controls.Add(Me.CiSumAssuredNumberBox)
        Me.GbTerm.Controls.Add(Me.LbTerminallIllnessBenefit)
        Me.GbTerm.Controls.Add(Me.sumAssured)
        Me.GbTerm.Controls.Add(Me.LbWaiverOfPremium)
        Me.GbTerm.Controls.Add(Me.InsuranceTerm)
        Me.GbTerm.Controls.Add(Me.LbGuaranteedPremium)
        Me.GbTerm.Controls.Add(Me.Label39)
        Me.GbTerm.Controls.Add(Me.OptionYesNoterminalIllness)
        Me.GbTerm.Controls.Add(Me.OptionYesNoGuaranteedPremium)
        Me.GbTerm.Controls.Add(Me.OptionYesNoWaiver)
        Me.GbTerm.Location = New System.Drawing.Point(3, 9)
        Me.GbTerm.Name = "GbTerm"
        Me.GbTerm.Size = New System.Drawing.Size(527, 211)
        Me.GbTerm.TabIndex = 12
        Me.GbTerm.TabStop = False
        Me.GbTerm.Text = "Level Term Assurance - Decreasing Term Assurance - Standalone Critical Illness -" & _
            " Combined Term / CIC"
        '
        'CategoryComboBox
        '
        Me.CategoryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryComboBox.FormattingEnabled = True
        Me.CategoryComboBox.Location = New System.Drawing.Point(141, 18)
        Me.CategoryComboBox.Name = "CategoryComboBox"
        Me.CategoryComboBox.Size = New System.Drawing.Size(184, 21)
        Me.CategoryComboBox.TabIndex = 0
        Me.CategoryComboBox.Visible = False
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Location = New System.Drawing.Point(13, 22)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.Size = New System.Drawing.Size(49, 13)
        Me.CategoryLabel.TabIndex = 19
        Me.CategoryLabel.Text = "Category"
        Me.CategoryLabel.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(284, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 13)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "By"
        '
        'CmbtermBy
        '
        Me.CmbtermBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbtermBy.Enabled = False
        Me.CmbtermBy.FormattingEnabled = True
        Me.CmbtermBy.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.CmbtermBy.Location = New System.Drawing.Point(314, 94)
        Me.CmbtermBy.Name = "CmbtermBy"
        Me.CmbtermBy.Size = New System.Drawing.Size(58, 21)
        Me.CmbtermBy.TabIndex = 5
        '
        'CmbTermBB
        '
        Me.CmbTermBB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTermBB.FormattingEnabled = True
        Me.CmbTermBB.Items.AddRange(New Object() {"Decreasing", "Increasing", "Level"})
        Me.CmbTermBB.Location = New System.Drawing.Point(141, 94)
        Me.CmbTermBB.Name = "CmbTermBB"
        Me.CmbTermBB.Size = New System.Drawing.Size(121, 21)
        Me.CmbTermBB.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 98)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 13)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Benefit Basis"
        '
        'CiSumAssuredLabel
        '
        Me.CiSumAssuredLabel.Location = New System.Drawing.Point(284, 46)
        Me.CiSumAssuredLabel.Name = "CiSumAssuredLabel"
        Me.CiSumAssuredLabel.Size = New System.Drawing.Size(88, 16)
        Me.CiSumAssuredLabel.TabIndex = 0
        Me.CiSumAssuredLabel.Text = "CI Sum Assured"
        Me.CiSumAssuredLabel.Visible = False
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(11, 46)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 16)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Sum Assured"
        '
        'CiSumAssuredNumberBox
        '
        Me.CiSumAssuredNumberBox.ForeColor = System.Drawing.Color.Black
        Me.CiSumAssuredNumberBox.Location = New System.Drawing.Point(378, 44)
        Me.CiSumAssuredNumberBox.MaxLength = 7
        Me.CiSumAssuredNumberBox.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.CiSumAssuredNumberBox.Name = "CiSumAssuredNumberBox"
        Me.CiSumAssuredNumberBox.Readonly = False
        Me.CiSumAssuredNumberBox.Size = New System.Drawing.Size(120, 20)
        Me.CiSumAssuredNumberBox.TabIndex = 2
        Me.CiSumAssuredNumberBox.Text = "0"
        Me.CiSumAssuredNumberBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CiSumAssuredNumberBox.Value = 0
        Me.CiSumAssuredNumberBox.Visible = False
        '
        'LbTerminallIllnessBenefit
        '
        Me.LbTerminallIllnessBenefit.AutoSize = True
        Me.LbTerminallIllnessBenefit.Location = New System.Drawing.Point(11, 166)
        Me.LbTerminallIllnessBenefit.Name = "LbTerminallIllnessBenefit"
        Me.LbTerminallIllnessBenefit.Size = New System.Drawing.Size(117, 13)
        Me.LbTerminallIllnessBenefit.TabIndex = 11
        Me.LbTerminallIllnessBenefit.Text = "Terminall Illness Benefit"
        '
        'sumAssured
        '
        Me.sumAssured.ForeColor = System.Drawing.Color.Black
        Me.sumAssured.Location = New System.Drawing.Point(141, 44)
        Me.sumAssured.MaxLength = 7
        Me.sumAssured.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.sumAssured.Name = "sumAssured"
        Me.sumAssured.Readonly = False
        Me.sumAssured.Size = New System.Drawing.Size(120, 20)
        Me.sumAssured.TabIndex = 1
        Me.sumAssured.Text = "0"
        Me.sumAssured.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.sumAssured.Value = 0
        '
        'LbWaiverOfPremium
        '
        Me.LbWaiverOfPremium.AutoSize = True
        Me.LbWaiverOfPremium.Location = New System.Drawing.Point(11, 144)
        Me.LbWaiverOfPremium.Name = "LbWaiverOfPremium"
        Me.LbWaiverOfPremium.Size = New System.Drawing.Size(96, 13)
        Me.LbWaiverOfPremium.TabIndex = 10
        Me.LbWaiverOfPremium.Tag = " "
        Me.LbWaiverOfPremium.Text = "Waiver of Premium"
        '
        'InsuranceTerm
        '
        Me.InsuranceTerm.ForeColor = System.Drawing.Color.Black
        Me.InsuranceTerm.Location = New System.Drawing.Point(141, 69)
        Me.InsuranceTerm.MaxLength = 2
        Me.InsuranceTerm.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.InsuranceTerm.Name = "InsuranceTerm"
        Me.InsuranceTerm.Readonly = False
        Me.InsuranceTerm.Size = New System.Drawing.Size(48, 20)
        Me.InsuranceTerm.TabIndex = 3
        Me.InsuranceTerm.Text = "0"
        Me.InsuranceTerm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.InsuranceTerm.Value = 0
        '
        'LbGuaranteedPremium
        '
        Me.LbGuaranteedPremium.AutoSize = True
        Me.LbGuaranteedPremium.Location = New System.Drawing.Point(11, 122)
        Me.LbGuaranteedPremium.Name = "LbGuaranteedPremium"
        Me.LbGuaranteedPremium.Size = New System.Drawing.Size(106, 13)
        Me.LbGuaranteedPremium.TabIndex = 9
        Me.LbGuaranteedPremium.Text = "Guaranteed Premium"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(11, 69)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(99, 20)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "Term Years"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OptionYesNoterminalIllness
        '
        Me.OptionYesNoterminalIllness.BackColor = System.Drawing.Color.Transparent
        Me.OptionYesNoterminalIllness.Location = New System.Drawing.Point(141, 164)
        Me.OptionYesNoterminalIllness.Name = "OptionYesNoterminalIllness"
        Me.OptionYesNoterminalIllness.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoterminalIllness.TabIndex = 8
        '
        'OptionYesNoGuaranteedPremium
        '
        Me.OptionYesNoGuaranteedPremium.BackColor = System.Drawing.Color.Transparent
        Me.OptionYesNoGuaranteedPremium.Location = New System.Drawing.Point(141, 120)
        Me.OptionYesNoGuaranteedPremium.Name = "OptionYesNoGuaranteedPremium"
        Me.OptionYesNoGuaranteedPremium.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoGuaranteedPremium.TabIndex = 6
        '
        'OptionYesNoWaiver
        '
        Me.OptionYesNoWaiver.BackColor = System.Drawing.Color.Transparent
        Me.OptionYesNoWaiver.Location = New System.Drawing.Point(141, 142)
        Me.OptionYesNoWaiver.Name = "OptionYesNoWaiver"
        Me.OptionYesNoWaiver.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoWaiver.TabIndex = 7
        '
        'ButtonInsuranceTermQuote
        '
        Me.ButtonInsuranceTermQuote.AutoSize = True
        Me.ButtonInsuranceTermQuote.Location = New System.Drawing.Point(19, 275)
        Me.ButtonInsuranceTermQuote.Name = "ButtonInsuranceTermQuote"
        Me.ButtonInsuranceTermQuote.Size = New System.Drawing.Size(100, 23)
        Me.ButtonInsuranceTermQuote.TabIndex = 5
        Me.ButtonInsuranceTermQuote.Text = "Quote"
        Me.ButtonInsuranceTermQuote.UseVisualStyleBackColor = True
        '
        'houseTab
        '
        Me.houseTab.Controls.Add(Me.ButtonInsuranceHouseHoldQuote)
        Me.houseTab.Controls.Add(Me.Contents)
        Me.houseTab.Controls.Add(Me.CoverBox)
        Me.houseTab.Controls.Add(Me.Buildings)
        Me.houseTab.Controls.Add(Me.BuildBox)
        Me.houseTab.Location = New System.Drawing.Point(4, 22)
        Me.houseTab.Name = "houseTab"
        Me.houseTab.Size = New System.Drawing.Size(696, 310)
        Me.houseTab.TabIndex = 2
        Me.houseTab.Text = "Main"
        Me.houseTab.UseVisualStyleBackColor = True
        '
        'ButtonInsuranceHouseHoldQuote
        '
        Me.ButtonInsuranceHouseHoldQuote.AutoSize = True
        Me.ButtonInsuranceHouseHoldQuote.Location = New System.Drawing.Point(24, 273)
        Me.ButtonInsuranceHouseHoldQuote.Name = "ButtonInsuranceHouseHoldQuote"
        Me.ButtonInsuranceHouseHoldQuote.Size = New System.Drawing.Size(72, 23)
        Me.ButtonInsuranceHouseHoldQuote.TabIndex = 4
        Me.ButtonInsuranceHouseHoldQuote.Text = "Quote"
        Me.ButtonInsuranceHouseHoldQuote.UseVisualStyleBackColor = True
        '
        'Contents
        '
        Me.Contents.Location = New System.Drawing.Point(24, 144)
        Me.Contents.Name = "Contents"
        Me.Contents.Size = New System.Drawing.Size(72, 16)
        Me.Contents.TabIndex = 2
        Me.Contents.Text = "Contents"
        '
        'CoverBox
        '
        Me.CoverBox.Controls.Add(Me.ContentsCover)
        Me.CoverBox.Controls.Add(Me.Label45)
        Me.CoverBox.Controls.Add(Me.ContAD)
        Me.CoverBox.Enabled = False
        Me.CoverBox.Location = New System.Drawing.Point(16, 144)
        Me.CoverBox.Name = "CoverBox"
        Me.CoverBox.Size = New System.Drawing.Size(408, 96)
        Me.CoverBox.TabIndex = 3
        Me.CoverBox.TabStop = False
        '
        'ContentsCover
        '
        Me.ContentsCover.DecimalPlaces = 2
        Me.ContentsCover.ForeColor = System.Drawing.Color.Black
        Me.ContentsCover.Location = New System.Drawing.Point(120, 24)
        Me.ContentsCover.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ContentsCover.Name = "ContentsCover"
        Me.ContentsCover.Readonly = False
        Me.ContentsCover.Size = New System.Drawing.Size(128, 20)
        Me.ContentsCover.TabIndex = 0
        Me.ContentsCover.Text = "0.00"
        Me.ContentsCover.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ContentsCover.Value = 0
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(40, 24)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(112, 16)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "Cover Amount"
        '
        'ContAD
        '
        Me.ContAD.Location = New System.Drawing.Point(120, 48)
        Me.ContAD.Name = "ContAD"
        Me.ContAD.Size = New System.Drawing.Size(168, 16)
        Me.ContAD.TabIndex = 2
        Me.ContAD.Text = "Accidental Damage"
        '
        'Buildings
        '
        Me.Buildings.Location = New System.Drawing.Point(24, 24)
        Me.Buildings.Name = "Buildings"
        Me.Buildings.Size = New System.Drawing.Size(72, 16)
        Me.Buildings.TabIndex = 1
        Me.Buildings.Text = "Buildings"
        '
        'BuildBox
        '
        Me.BuildBox.Controls.Add(Me.BuildCover)
        Me.BuildBox.Controls.Add(Me.Label52)
        Me.BuildBox.Controls.Add(Me.BuildAD)
        Me.BuildBox.Enabled = False
        Me.BuildBox.Location = New System.Drawing.Point(16, 24)
        Me.BuildBox.Name = "BuildBox"
        Me.BuildBox.Size = New System.Drawing.Size(408, 96)
        Me.BuildBox.TabIndex = 0
        Me.BuildBox.TabStop = False
        '
        'BuildCover
        '
        Me.BuildCover.DecimalPlaces = 2
        Me.BuildCover.ForeColor = System.Drawing.Color.Black
        Me.BuildCover.Location = New System.Drawing.Point(120, 24)
        Me.BuildCover.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.BuildCover.Name = "BuildCover"
        Me.BuildCover.Readonly = False
        Me.BuildCover.Size = New System.Drawing.Size(128, 20)
        Me.BuildCover.TabIndex = 0
        Me.BuildCover.Text = "0.00"
        Me.BuildCover.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BuildCover.Value = 0
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(40, 24)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(112, 16)
        Me.Label52.TabIndex = 1
        Me.Label52.Text = "Cover Amount"
        '
        'BuildAD
        '
        Me.BuildAD.Location = New System.Drawing.Point(120, 48)
        Me.BuildAD.Name = "BuildAD"
        Me.BuildAD.Size = New System.Drawing.Size(168, 16)
        Me.BuildAD.TabIndex = 2
        Me.BuildAD.Text = "Accidental Damage"
        '
        'IncomeProtection
        '
        Me.IncomeProtection.Controls.Add(Me.ButtonInsuranceIncomeProtectionQuote)
        Me.IncomeProtection.Controls.Add(Me.GrpBoxIncomeprotection)
        Me.IncomeProtection.Location = New System.Drawing.Point(4, 22)
        Me.IncomeProtection.Name = "IncomeProtection"
        Me.IncomeProtection.Padding = New System.Windows.Forms.Padding(3)
        Me.IncomeProtection.Size = New System.Drawing.Size(696, 310)
        Me.IncomeProtection.TabIndex = 6
        Me.IncomeProtection.Text = "Main"
        Me.IncomeProtection.UseVisualStyleBackColor = True
        '
        'ButtonInsuranceIncomeProtectionQuote
        '
        Me.ButtonInsuranceIncomeProtectionQuote.AutoSize = True
        Me.ButtonInsuranceIncomeProtectionQuote.Location = New System.Drawing.Point(16, 272)
        Me.ButtonInsuranceIncomeProtectionQuote.Name = "ButtonInsuranceIncomeProtectionQuote"
        Me.ButtonInsuranceIncomeProtectionQuote.Size = New System.Drawing.Size(100, 23)
        Me.ButtonInsuranceIncomeProtectionQuote.TabIndex = 3
        Me.ButtonInsuranceIncomeProtectionQuote.Text = "Quote"
        Me.ButtonInsuranceIncomeProtectionQuote.UseVisualStyleBackColor = True
        '
        'GrpBoxIncomeprotection
        '
        Me.GrpBoxIncomeprotection.Controls.Add(Me.IPCategoryComboBox)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.IPCategoryLabel)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.ComboBoxoIPDefferedPeriod)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.TextBoxIPPayableFor)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.LbIPWaiverOfPremium)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.lbIPGuaranteedMin)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.LbIPDefferedPeriodWeeks)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.LbIpBy)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.LbIPBenefitBasis)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.LbIPPayablefor)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.OptionYesNoIPWaiverOfPremium)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.OptionYesNoIPGuaranteedMin)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.CboIpBy)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.CboIPBenefitBasis)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.TextIPBoxLevelOfIncome)
        Me.GrpBoxIncomeprotection.Controls.Add(Me.LbIPLevelOfIncome)
        Me.GrpBoxIncomeprotection.Location = New System.Drawing.Point(7, 4)
        Me.GrpBoxIncomeprotection.Name = "GrpBoxIncomeprotection"
        Me.GrpBoxIncomeprotection.Size = New System.Drawing.Size(618, 185)
        Me.GrpBoxIncomeprotection.TabIndex = 0
        Me.GrpBoxIncomeprotection.TabStop = False
        Me.GrpBoxIncomeprotection.Text = "Income Protection"
        '
        'IPCategoryComboBox
        '
        Me.IPCategoryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IPCategoryComboBox.FormattingEnabled = True
        Me.IPCategoryComboBox.Location = New System.Drawing.Point(137, 16)
        Me.IPCategoryComboBox.Name = "IPCategoryComboBox"
        Me.IPCategoryComboBox.Size = New System.Drawing.Size(184, 21)
        Me.IPCategoryComboBox.TabIndex = 0
        Me.IPCategoryComboBox.Visible = False
        '
        'IPCategoryLabel
        '
        Me.IPCategoryLabel.AutoSize = True
        Me.IPCategoryLabel.Location = New System.Drawing.Point(7, 20)
        Me.IPCategoryLabel.Name = "IPCategoryLabel"
        Me.IPCategoryLabel.Size = New System.Drawing.Size(49, 13)
        Me.IPCategoryLabel.TabIndex = 17
        Me.IPCategoryLabel.Text = "Category"
        Me.IPCategoryLabel.Visible = False
        '
        'ComboBoxoIPDefferedPeriod
        '
        Me.ComboBoxoIPDefferedPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxoIPDefferedPeriod.FormattingEnabled = True
        Me.ComboBoxoIPDefferedPeriod.Items.AddRange(New Object() {"4", "8", "13", "24", "26", "52", "104"})
        Me.ComboBoxoIPDefferedPeriod.Location = New System.Drawing.Point(137, 126)
        Me.ComboBoxoIPDefferedPeriod.Name = "ComboBoxoIPDefferedPeriod"
        Me.ComboBoxoIPDefferedPeriod.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxoIPDefferedPeriod.TabIndex = 6
        '
        'TextBoxIPPayableFor
        '
        Me.TextBoxIPPayableFor.ForeColor = System.Drawing.Color.Black
        Me.TextBoxIPPayableFor.Location = New System.Drawing.Point(137, 70)
        Me.TextBoxIPPayableFor.MaxLength = 3
        Me.TextBoxIPPayableFor.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.TextBoxIPPayableFor.Name = "TextBoxIPPayableFor"
        Me.TextBoxIPPayableFor.Readonly = False
        Me.TextBoxIPPayableFor.Size = New System.Drawing.Size(121, 20)
        Me.TextBoxIPPayableFor.TabIndex = 3
        Me.TextBoxIPPayableFor.Text = "0"
        Me.TextBoxIPPayableFor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxIPPayableFor.Value = 0
        '
        'LbIPWaiverOfPremium
        '
        Me.LbIPWaiverOfPremium.AutoSize = True
        Me.LbIPWaiverOfPremium.Location = New System.Drawing.Point(322, 74)
        Me.LbIPWaiverOfPremium.Name = "LbIPWaiverOfPremium"
        Me.LbIPWaiverOfPremium.Size = New System.Drawing.Size(98, 13)
        Me.LbIPWaiverOfPremium.TabIndex = 13
        Me.LbIPWaiverOfPremium.Text = "Waiver Of Premium"
        '
        'lbIPGuaranteedMin
        '
        Me.lbIPGuaranteedMin.AutoSize = True
        Me.lbIPGuaranteedMin.Location = New System.Drawing.Point(322, 44)
        Me.lbIPGuaranteedMin.Name = "lbIPGuaranteedMin"
        Me.lbIPGuaranteedMin.Size = New System.Drawing.Size(63, 13)
        Me.lbIPGuaranteedMin.TabIndex = 12
        Me.lbIPGuaranteedMin.Text = "Guaranteed"
        '
        'LbIPDefferedPeriodWeeks
        '
        Me.LbIPDefferedPeriodWeeks.AutoSize = True
        Me.LbIPDefferedPeriodWeeks.Location = New System.Drawing.Point(7, 130)
        Me.LbIPDefferedPeriodWeeks.Name = "LbIPDefferedPeriodWeeks"
        Me.LbIPDefferedPeriodWeeks.Size = New System.Drawing.Size(121, 13)
        Me.LbIPDefferedPeriodWeeks.TabIndex = 11
        Me.LbIPDefferedPeriodWeeks.Text = "Deferred Period (weeks)"
        '
        'LbIpBy
        '
        Me.LbIpBy.AutoSize = True
        Me.LbIpBy.Location = New System.Drawing.Point(289, 101)
        Me.LbIpBy.Name = "LbIpBy"
        Me.LbIpBy.Size = New System.Drawing.Size(19, 13)
        Me.LbIpBy.TabIndex = 10
        Me.LbIpBy.Text = "By"
        '
        'LbIPBenefitBasis
        '
        Me.LbIPBenefitBasis.AutoSize = True
        Me.LbIPBenefitBasis.Location = New System.Drawing.Point(7, 101)
        Me.LbIPBenefitBasis.Name = "LbIPBenefitBasis"
        Me.LbIPBenefitBasis.Size = New System.Drawing.Size(68, 13)
        Me.LbIPBenefitBasis.TabIndex = 9
        Me.LbIPBenefitBasis.Text = "Benefit Basis"
        Me.LbIPBenefitBasis.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LbIPPayablefor
        '
        Me.LbIPPayablefor.AutoSize = True
        Me.LbIPPayablefor.Location = New System.Drawing.Point(7, 74)
        Me.LbIPPayablefor.Name = "LbIPPayablefor"
        Me.LbIPPayablefor.Size = New System.Drawing.Size(103, 13)
        Me.LbIPPayablefor.TabIndex = 8
        Me.LbIPPayablefor.Text = "Payable for (months)"
        '
        'OptionYesNoIPWaiverOfPremium
        '
        Me.OptionYesNoIPWaiverOfPremium.BackColor = System.Drawing.Color.Transparent
        Me.OptionYesNoIPWaiverOfPremium.Location = New System.Drawing.Point(425, 72)
        Me.OptionYesNoIPWaiverOfPremium.Name = "OptionYesNoIPWaiverOfPremium"
        Me.OptionYesNoIPWaiverOfPremium.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoIPWaiverOfPremium.TabIndex = 4
        '
        'OptionYesNoIPGuaranteedMin
        '
        Me.OptionYesNoIPGuaranteedMin.BackColor = System.Drawing.Color.Transparent
        Me.OptionYesNoIPGuaranteedMin.Location = New System.Drawing.Point(425, 44)
        Me.OptionYesNoIPGuaranteedMin.Name = "OptionYesNoIPGuaranteedMin"
        Me.OptionYesNoIPGuaranteedMin.Size = New System.Drawing.Size(120, 16)
        Me.OptionYesNoIPGuaranteedMin.TabIndex = 2
        '
        'CboIpBy
        '
        Me.CboIpBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboIpBy.FormattingEnabled = True
        Me.CboIpBy.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.CboIpBy.Location = New System.Drawing.Point(325, 97)
        Me.CboIpBy.Name = "CboIpBy"
        Me.CboIpBy.Size = New System.Drawing.Size(52, 21)
        Me.CboIpBy.TabIndex = 4
        '
        'CboIPBenefitBasis
        '
        Me.CboIPBenefitBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboIPBenefitBasis.FormattingEnabled = True
        Me.CboIPBenefitBasis.Items.AddRange(New Object() {"Decreasing", "Increasing", "Level"})
        Me.CboIPBenefitBasis.Location = New System.Drawing.Point(137, 97)
        Me.CboIPBenefitBasis.Name = "CboIPBenefitBasis"
        Me.CboIPBenefitBasis.Size = New System.Drawing.Size(121, 21)
        Me.CboIPBenefitBasis.TabIndex = 5
        '
        'TextIPBoxLevelOfIncome
        '
        Me.TextIPBoxLevelOfIncome.DecimalPlaces = 2
        Me.TextIPBoxLevelOfIncome.ForeColor = System.Drawing.Color.Black
        Me.TextIPBoxLevelOfIncome.Location = New System.Drawing.Point(137, 44)
        Me.TextIPBoxLevelOfIncome.MaxLength = 10
        Me.TextIPBoxLevelOfIncome.MaxValue = New Decimal(New Integer() {999999999, 0, 0, 131072})
        Me.TextIPBoxLevelOfIncome.Name = "TextIPBoxLevelOfIncome"
        Me.TextIPBoxLevelOfIncome.Readonly = False
        Me.TextIPBoxLevelOfIncome.Size = New System.Drawing.Size(121, 20)
        Me.TextIPBoxLevelOfIncome.TabIndex = 1
        Me.TextIPBoxLevelOfIncome.Text = "0.00"
        Me.TextIPBoxLevelOfIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextIPBoxLevelOfIncome.Value = 0
        '
        'LbIPLevelOfIncome
        '
        Me.LbIPLevelOfIncome.AutoSize = True
        Me.LbIPLevelOfIncome.Location = New System.Drawing.Point(6, 44)
        Me.LbIPLevelOfIncome.Name = "LbIPLevelOfIncome"
        Me.LbIPLevelOfIncome.Size = New System.Drawing.Size(85, 13)
        Me.LbIPLevelOfIncome.TabIndex = 1
        Me.LbIPLevelOfIncome.Text = "Level Of Income"
        '
        'MPPItab
        '
        Me.MPPItab.Controls.Add(Me.GroupBoxPPI)
        Me.MPPItab.Controls.Add(Me.ButtonInsuranceMPPIQuote)
        Me.MPPItab.Location = New System.Drawing.Point(4, 22)
        Me.MPPItab.Name = "MPPItab"
        Me.MPPItab.Size = New System.Drawing.Size(696, 310)
        Me.MPPItab.TabIndex = 3
        Me.MPPItab.Text = "Main"
        Me.MPPItab.UseVisualStyleBackColor = True
        '
        'GroupBoxPPI
        '
        Me.GroupBoxPPI.Controls.Add(Me.TextBoxMPPIPayableFor)
        Me.GroupBoxPPI.Controls.Add(Me.LbPPILevelofbenefit)
        Me.GroupBoxPPI.Controls.Add(Me.LbMPPIby)
        Me.GroupBoxPPI.Controls.Add(Me.insMPPITotalCover)
        Me.GroupBoxPPI.Controls.Add(Me.CboMPPIby)
        Me.GroupBoxPPI.Controls.Add(Me.CboMPPIBenefitBasis)
        Me.GroupBoxPPI.Controls.Add(Me.TextMPPIDefferedperiod)
        Me.GroupBoxPPI.Controls.Add(Me.LbBenefitType)
        Me.GroupBoxPPI.Controls.Add(Label67)
        Me.GroupBoxPPI.Controls.Add(Me.LbDefferedperiodDays)
        Me.GroupBoxPPI.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxPPI.Name = "GroupBoxPPI"
        Me.GroupBoxPPI.Size = New System.Drawing.Size(519, 181)
        Me.GroupBoxPPI.TabIndex = 15
        Me.GroupBoxPPI.TabStop = False
        Me.GroupBoxPPI.Text = "PPI"
        '
        'TextBoxMPPIPayableFor
        '
        Me.TextBoxMPPIPayableFor.ForeColor = System.Drawing.Color.Black
        Me.TextBoxMPPIPayableFor.Location = New System.Drawing.Point(152, 94)
        Me.TextBoxMPPIPayableFor.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TextBoxMPPIPayableFor.Name = "TextBoxMPPIPayableFor"
        Me.TextBoxMPPIPayableFor.Readonly = False
        Me.TextBoxMPPIPayableFor.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxMPPIPayableFor.TabIndex = 15
        Me.TextBoxMPPIPayableFor.Text = "0"
        Me.TextBoxMPPIPayableFor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxMPPIPayableFor.Value = 0
        '
        'LbPPILevelofbenefit
        '
        Me.LbPPILevelofbenefit.Location = New System.Drawing.Point(16, 16)
        Me.LbPPILevelofbenefit.Name = "LbPPILevelofbenefit"
        Me.LbPPILevelofbenefit.Size = New System.Drawing.Size(120, 16)
        Me.LbPPILevelofbenefit.TabIndex = 0
        Me.LbPPILevelofbenefit.Text = "Level of benefit £"
        '
        'LbMPPIby
        '
        Me.LbMPPIby.AutoSize = True
        Me.LbMPPIby.Location = New System.Drawing.Point(323, 58)
        Me.LbMPPIby.Name = "LbMPPIby"
        Me.LbMPPIby.Size = New System.Drawing.Size(19, 13)
        Me.LbMPPIby.TabIndex = 14
        Me.LbMPPIby.Text = "By"
        '
        'insMPPITotalCover
        '
        Me.insMPPITotalCover.DecimalPlaces = 2
        Me.insMPPITotalCover.ForeColor = System.Drawing.Color.Black
        Me.insMPPITotalCover.Location = New System.Drawing.Point(152, 16)
        Me.insMPPITotalCover.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.insMPPITotalCover.Name = "insMPPITotalCover"
        Me.insMPPITotalCover.Readonly = False
        Me.insMPPITotalCover.Size = New System.Drawing.Size(120, 20)
        Me.insMPPITotalCover.TabIndex = 1
        Me.insMPPITotalCover.Text = "0.00"
        Me.insMPPITotalCover.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.insMPPITotalCover.Value = 0
        '
        'CboMPPIby
        '
        Me.CboMPPIby.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMPPIby.Enabled = False
        Me.CboMPPIby.FormattingEnabled = True
        Me.CboMPPIby.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.CboMPPIby.Location = New System.Drawing.Point(365, 55)
        Me.CboMPPIby.Name = "CboMPPIby"
        Me.CboMPPIby.Size = New System.Drawing.Size(58, 21)
        Me.CboMPPIby.TabIndex = 13
        '
        'CboMPPIBenefitBasis
        '
        Me.CboMPPIBenefitBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMPPIBenefitBasis.FormattingEnabled = True
        Me.CboMPPIBenefitBasis.Items.AddRange(New Object() {"Decreasing", "Increasing", "Level"})
        Me.CboMPPIBenefitBasis.Location = New System.Drawing.Point(151, 55)
        Me.CboMPPIBenefitBasis.Name = "CboMPPIBenefitBasis"
        Me.CboMPPIBenefitBasis.Size = New System.Drawing.Size(121, 21)
        Me.CboMPPIBenefitBasis.TabIndex = 3
        '
        'TextMPPIDefferedperiod
        '
        Me.TextMPPIDefferedperiod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TextMPPIDefferedperiod.FormattingEnabled = True
        Me.TextMPPIDefferedperiod.Items.AddRange(New Object() {"30", "60", "90"})
        Me.TextMPPIDefferedperiod.Location = New System.Drawing.Point(151, 139)
        Me.TextMPPIDefferedperiod.Name = "TextMPPIDefferedperiod"
        Me.TextMPPIDefferedperiod.Size = New System.Drawing.Size(121, 21)
        Me.TextMPPIDefferedperiod.TabIndex = 16
        '
        'LbBenefitType
        '
        Me.LbBenefitType.AutoSize = True
        Me.LbBenefitType.Location = New System.Drawing.Point(16, 58)
        Me.LbBenefitType.Name = "LbBenefitType"
        Me.LbBenefitType.Size = New System.Drawing.Size(68, 13)
        Me.LbBenefitType.TabIndex = 4
        Me.LbBenefitType.Text = "Benefit Basis"
        '
        'LbDefferedperiodDays
        '
        Me.LbDefferedperiodDays.AutoSize = True
        Me.LbDefferedperiodDays.Location = New System.Drawing.Point(16, 142)
        Me.LbDefferedperiodDays.Name = "LbDefferedperiodDays"
        Me.LbDefferedperiodDays.Size = New System.Drawing.Size(111, 13)
        Me.LbDefferedperiodDays.TabIndex = 10
        Me.LbDefferedperiodDays.Text = "Deferred period (days)"
        '
        'ButtonInsuranceMPPIQuote
        '
        Me.ButtonInsuranceMPPIQuote.AutoSize = True
        Me.ButtonInsuranceMPPIQuote.Location = New System.Drawing.Point(19, 274)
        Me.ButtonInsuranceMPPIQuote.Name = "ButtonInsuranceMPPIQuote"
        Me.ButtonInsuranceMPPIQuote.Size = New System.Drawing.Size(100, 23)
        Me.ButtonInsuranceMPPIQuote.TabIndex = 2
        Me.ButtonInsuranceMPPIQuote.Text = "Quote"
        Me.ButtonInsuranceMPPIQuote.UseVisualStyleBackColor = True
        '
        'InsuranceMain
        '
        Me.InsuranceMain.Controls.Add(Me.button_LandG_InsuanceApply)
        Me.InsuranceMain.Controls.Add(Me.Label60)
        Me.InsuranceMain.Controls.Add(Me.dteINSAccepted_Date)
        Me.InsuranceMain.Controls.Add(Me.InsSum)
        Me.InsuranceMain.Location = New System.Drawing.Point(4, 22)
        Me.InsuranceMain.Name = "InsuranceMain"
        Me.InsuranceMain.Size = New System.Drawing.Size(696, 310)
        Me.InsuranceMain.TabIndex = 0
        Me.InsuranceMain.Text = "Other Details"
        Me.InsuranceMain.UseVisualStyleBackColor = True
        '
        'button_LandG_InsuanceApply
        '
        Me.button_LandG_InsuanceApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button_LandG_InsuanceApply.Location = New System.Drawing.Point(352, 86)
        Me.button_LandG_InsuanceApply.Name = "button_LandG_InsuanceApply"
        Me.button_LandG_InsuanceApply.Size = New System.Drawing.Size(112, 24)
        Me.button_LandG_InsuanceApply.TabIndex = 3
        Me.button_LandG_InsuanceApply.Text = "L and G Apply"
        Me.button_LandG_InsuanceApply.Visible = False
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(370, 44)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(88, 16)
        Me.Label60.TabIndex = 1
        Me.Label60.Text = "Accepted Date"
        '
        'dteINSAccepted_Date
        '
        Me.dteINSAccepted_Date.BackColor = System.Drawing.Color.Transparent
        Me.dteINSAccepted_Date.DateString = ""
        Me.dteINSAccepted_Date.DisplayTime = False
        Me.dteINSAccepted_Date.DontAllowFutureDates = False
        Me.dteINSAccepted_Date.FutureDate = False
        Me.dteINSAccepted_Date.Location = New System.Drawing.Point(473, 44)
        Me.dteINSAccepted_Date.Name = "dteINSAccepted_Date"
        Me.dteINSAccepted_Date.NotMoreThan12MonthsAgo = False
        Me.dteINSAccepted_Date.Size = New System.Drawing.Size(200, 24)
        Me.dteINSAccepted_Date.TabIndex = 2
        '
        'InsSum
        '
        Me.InsSum.CountryAdviseGivenInVisible = True
        Me.InsSum.Location = New System.Drawing.Point(12, 11)
        Me.InsSum.Name = "InsSum"
        Me.InsSum.Size = New System.Drawing.Size(672, 296)
        Me.InsSum.TabIndex = 0
        '
        'BCProp
        '
        Me.BCProp.Controls.Add(Me.InsurePropertyDetails)
        Me.BCProp.Location = New System.Drawing.Point(4, 22)
        Me.BCProp.Name = "BCProp"
        Me.BCProp.Size = New System.Drawing.Size(696, 310)
        Me.BCProp.TabIndex = 4
        Me.BCProp.Text = "Property"
        Me.BCProp.UseVisualStyleBackColor = True
        '
        'InsurePropertyDetails
        '
        Me.InsurePropertyDetails.Location = New System.Drawing.Point(8, 0)
        Me.InsurePropertyDetails.Name = "InsurePropertyDetails"
        Me.InsurePropertyDetails.Size = New System.Drawing.Size(509, 256)
        Me.InsurePropertyDetails.TabIndex = 0
        '
        'TabInsuranceReplacement
        '
        Me.TabInsuranceReplacement.Controls.Add(Me.InsReplacesPolicy)
        Me.TabInsuranceReplacement.Location = New System.Drawing.Point(4, 22)
        Me.TabInsuranceReplacement.Name = "TabInsuranceReplacement"
        Me.TabInsuranceReplacement.Size = New System.Drawing.Size(696, 310)
        Me.TabInsuranceReplacement.TabIndex = 5
        Me.TabInsuranceReplacement.Text = "Replacement"
        Me.TabInsuranceReplacement.UseVisualStyleBackColor = True
        '
        'InsReplacesPolicy
        '
        Me.InsReplacesPolicy.Location = New System.Drawing.Point(8, 8)
        Me.InsReplacesPolicy.Name = "InsReplacesPolicy"
        Me.InsReplacesPolicy.Size = New System.Drawing.Size(688, 208)
        Me.InsReplacesPolicy.TabIndex = 0
        '
        'DocumentsTab
        '
        Me.DocumentsTab.Controls.Add(Me.btnCreateRWL)
        Me.DocumentsTab.Controls.Add(Me.DocView)
        Me.DocumentsTab.Controls.Add(Me.CreateDocBox)
        Me.DocumentsTab.Location = New System.Drawing.Point(4, 22)
        Me.DocumentsTab.Name = "DocumentsTab"
        Me.DocumentsTab.Size = New System.Drawing.Size(704, 368)
        Me.DocumentsTab.TabIndex = 6
        Me.DocumentsTab.Text = "Documents"
        '
        'btnCreateRWL
        '
        Me.btnCreateRWL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCreateRWL.Location = New System.Drawing.Point(104, 264)
        Me.btnCreateRWL.Name = "btnCreateRWL"
        Me.btnCreateRWL.Size = New System.Drawing.Size(152, 24)
        Me.btnCreateRWL.TabIndex = 1
        Me.btnCreateRWL.Text = "Create Reason Why Letter"
        '
        'DocView
        '
        Me.DocView.AdvisorRef = Nothing
        Me.DocView.GridTitle = "All Documents relating to this product"
        Me.DocView.Location = New System.Drawing.Point(8, 16)
        Me.DocView.Name = "DocView"
        Me.DocView.Size = New System.Drawing.Size(688, 280)
        Me.DocView.TabIndex = 2
        Me.DocView.TaskID = Nothing
        '
        'CreateDocBox
        '
        Me.CreateDocBox.Location = New System.Drawing.Point(8, 290)
        Me.CreateDocBox.Name = "CreateDocBox"
        Me.CreateDocBox.Size = New System.Drawing.Size(656, 78)
        Me.CreateDocBox.TabIndex = 2
        '
        'ComplianceTab
        '
        Me.ComplianceTab.Controls.Add(Me.cboRegulated)
        Me.ComplianceTab.Controls.Add(Me.Label56)
        Me.ComplianceTab.Controls.Add(Me.AdviceGiven)
        Me.ComplianceTab.Controls.Add(Me.Label51)
        Me.ComplianceTab.Controls.Add(Me.GroupBox4)
        Me.ComplianceTab.Location = New System.Drawing.Point(4, 22)
        Me.ComplianceTab.Name = "ComplianceTab"
        Me.ComplianceTab.Size = New System.Drawing.Size(704, 368)
        Me.ComplianceTab.TabIndex = 7
        Me.ComplianceTab.Text = "Compliance"
        '
        'cboRegulated
        '
        Me.cboRegulated.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRegulated.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cboRegulated.Location = New System.Drawing.Point(328, 16)
        Me.cboRegulated.Name = "cboRegulated"
        Me.cboRegulated.Size = New System.Drawing.Size(88, 21)
        Me.cboRegulated.TabIndex = 3
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(224, 16)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(112, 16)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "Regulated Product"
        '
        'AdviceGiven
        '
        Me.AdviceGiven.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AdviceGiven.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.AdviceGiven.Location = New System.Drawing.Point(96, 16)
        Me.AdviceGiven.Name = "AdviceGiven"
        Me.AdviceGiven.Size = New System.Drawing.Size(88, 21)
        Me.AdviceGiven.TabIndex = 1
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(16, 16)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(80, 16)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Advice Given"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dteFollowupDone)
        Me.GroupBox4.Controls.Add(Me.dteComplianceActionReq)
        Me.GroupBox4.Controls.Add(Me.Label62)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.dteAuditDate)
        Me.GroupBox4.Controls.Add(Me.lblAuditChkComplete)
        Me.GroupBox4.Controls.Add(Me.chkAuditReq)
        Me.GroupBox4.Controls.Add(Me.txtAuditFollowup)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me.txtComplianceNotes)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(680, 288)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Compliance Audit Details"
        '
        'dteFollowupDone
        '
        Me.dteFollowupDone.BackColor = System.Drawing.Color.Transparent
        Me.dteFollowupDone.DateString = ""
        Me.dteFollowupDone.DisplayTime = False
        Me.dteFollowupDone.DontAllowFutureDates = False
        Me.dteFollowupDone.Enabled = False
        Me.dteFollowupDone.FutureDate = False
        Me.dteFollowupDone.Location = New System.Drawing.Point(480, 248)
        Me.dteFollowupDone.Name = "dteFollowupDone"
        Me.dteFollowupDone.NotMoreThan12MonthsAgo = False
        Me.dteFollowupDone.Size = New System.Drawing.Size(208, 24)
        Me.dteFollowupDone.TabIndex = 9
        '
        'dteComplianceActionReq
        '
        Me.dteComplianceActionReq.BackColor = System.Drawing.Color.Transparent
        Me.dteComplianceActionReq.DateString = ""
        Me.dteComplianceActionReq.DisplayTime = False
        Me.dteComplianceActionReq.DontAllowFutureDates = False
        Me.dteComplianceActionReq.FutureDate = False
        Me.dteComplianceActionReq.Location = New System.Drawing.Point(168, 248)
        Me.dteComplianceActionReq.Name = "dteComplianceActionReq"
        Me.dteComplianceActionReq.NotMoreThan12MonthsAgo = False
        Me.dteComplianceActionReq.Size = New System.Drawing.Size(208, 24)
        Me.dteComplianceActionReq.TabIndex = 7
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(416, 248)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(72, 16)
        Me.Label62.TabIndex = 10
        Me.Label62.Text = "Completed "
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(16, 160)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(200, 16)
        Me.Label58.TabIndex = 5
        Me.Label58.Text = "Follow up actions required by Advisor"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(16, 248)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(200, 16)
        Me.Label55.TabIndex = 8
        Me.Label55.Text = "Actions response required by"
        '
        'dteAuditDate
        '
        Me.dteAuditDate.BackColor = System.Drawing.Color.Transparent
        Me.dteAuditDate.DateString = ""
        Me.dteAuditDate.DisplayTime = False
        Me.dteAuditDate.DontAllowFutureDates = False
        Me.dteAuditDate.Enabled = False
        Me.dteAuditDate.FutureDate = False
        Me.dteAuditDate.Location = New System.Drawing.Point(448, 24)
        Me.dteAuditDate.Name = "dteAuditDate"
        Me.dteAuditDate.NotMoreThan12MonthsAgo = False
        Me.dteAuditDate.Size = New System.Drawing.Size(192, 24)
        Me.dteAuditDate.TabIndex = 1
        '
        'lblAuditChkComplete
        '
        Me.lblAuditChkComplete.Enabled = False
        Me.lblAuditChkComplete.Location = New System.Drawing.Point(288, 24)
        Me.lblAuditChkComplete.Name = "lblAuditChkComplete"
        Me.lblAuditChkComplete.Size = New System.Drawing.Size(168, 16)
        Me.lblAuditChkComplete.TabIndex = 2
        Me.lblAuditChkComplete.Text = "Compliance Check Completed"
        '
        'chkAuditReq
        '
        Me.chkAuditReq.Enabled = False
        Me.chkAuditReq.Location = New System.Drawing.Point(16, 24)
        Me.chkAuditReq.Name = "chkAuditReq"
        Me.chkAuditReq.Size = New System.Drawing.Size(160, 16)
        Me.chkAuditReq.TabIndex = 0
        Me.chkAuditReq.Text = "Audit Check Required"
        '
        'txtAuditFollowup
        '
        Me.txtAuditFollowup.Location = New System.Drawing.Point(16, 176)
        Me.txtAuditFollowup.Multiline = True
        Me.txtAuditFollowup.Name = "txtAuditFollowup"
        Me.txtAuditFollowup.ReadOnly = True
        Me.txtAuditFollowup.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAuditFollowup.Size = New System.Drawing.Size(640, 64)
        Me.txtAuditFollowup.TabIndex = 6
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(16, 56)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(280, 16)
        Me.Label54.TabIndex = 3
        Me.Label54.Text = "Comments"
        '
        'txtComplianceNotes
        '
        Me.txtComplianceNotes.Location = New System.Drawing.Point(16, 72)
        Me.txtComplianceNotes.Multiline = True
        Me.txtComplianceNotes.Name = "txtComplianceNotes"
        Me.txtComplianceNotes.ReadOnly = True
        Me.txtComplianceNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComplianceNotes.Size = New System.Drawing.Size(640, 64)
        Me.txtComplianceNotes.TabIndex = 4
        '
        'InvestTab
        '
        Me.InvestTab.Controls.Add(Me.InvestmentDetail)
        Me.InvestTab.Location = New System.Drawing.Point(4, 22)
        Me.InvestTab.Name = "InvestTab"
        Me.InvestTab.Size = New System.Drawing.Size(704, 368)
        Me.InvestTab.TabIndex = 8
        Me.InvestTab.Text = "Investment"
        '
        'InvestmentDetail
        '
        Me.InvestmentDetail.Location = New System.Drawing.Point(-8, 0)
        Me.InvestmentDetail.Name = "InvestmentDetail"
        Me.InvestmentDetail.Size = New System.Drawing.Size(688, 360)
        Me.InvestmentDetail.TabIndex = 0
        '
        'ErrorProv
        '
        Me.ErrorProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProv.ContainerControl = Me
        '
        'NewBusiness
        '
        Me.NewBusiness.Enabled = False
        Me.NewBusiness.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewBusiness.Location = New System.Drawing.Point(632, 8)
        Me.NewBusiness.Name = "NewBusiness"
        Me.NewBusiness.Size = New System.Drawing.Size(104, 16)
        Me.NewBusiness.TabIndex = 2
        Me.NewBusiness.Text = "New Business"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(288, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Provider"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Client(s)"
        '
        'Holders
        '
        Me.Holders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Holders.Location = New System.Drawing.Point(88, 56)
        Me.Holders.Name = "Holders"
        Me.Holders.Size = New System.Drawing.Size(184, 21)
        Me.Holders.TabIndex = 5
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(288, 56)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(90, 16)
        Me.Label37.TabIndex = 12
        Me.Label37.Text = "Next review date"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(-8, 131)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 4)
        Me.Panel1.TabIndex = 16
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.AutoSize = True
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Location = New System.Drawing.Point(581, 515)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel.TabIndex = 16
        Me.cmdCancel.Text = "Delete"
        Me.cmdCancel.Visible = False
        '
        'lblPipeline
        '
        Me.lblPipeline.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPipeline.Location = New System.Drawing.Point(9, 519)
        Me.lblPipeline.Name = "lblPipeline"
        Me.lblPipeline.Size = New System.Drawing.Size(121, 18)
        Me.lblPipeline.TabIndex = 18
        Me.lblPipeline.Text = "Pipeline Allocation"
        Me.lblPipeline.Visible = False
        '
        'cboPipeline
        '
        Me.cboPipeline.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboPipeline.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPipeline.Location = New System.Drawing.Point(106, 517)
        Me.cboPipeline.Name = "cboPipeline"
        Me.cboPipeline.Size = New System.Drawing.Size(88, 21)
        Me.cboPipeline.TabIndex = 12
        Me.cboPipeline.Visible = False
        '
        'Provider
        '
        Me.Provider.AutoComplete = True
        Me.Provider.AutoSize = True
        Me.Provider.Location = New System.Drawing.Point(384, 32)
        Me.Provider.MaxLength = 50
        Me.Provider.Name = "Provider"
        Me.Provider.Size = New System.Drawing.Size(240, 21)
        Me.Provider.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.Provider.TabIndex = 4
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(520, 57)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(104, 16)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "Case Reference"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtCaseRef
        '
        Me.txtCaseRef.Location = New System.Drawing.Point(608, 57)
        Me.txtCaseRef.MaxLength = 50
        Me.txtCaseRef.Name = "txtCaseRef"
        Me.txtCaseRef.Size = New System.Drawing.Size(104, 20)
        Me.txtCaseRef.TabIndex = 7
        '
        'btnSesame_eNBS
        '
        Me.btnSesame_eNBS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSesame_eNBS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSesame_eNBS.Location = New System.Drawing.Point(326, 515)
        Me.btnSesame_eNBS.Name = "btnSesame_eNBS"
        Me.btnSesame_eNBS.Size = New System.Drawing.Size(52, 24)
        Me.btnSesame_eNBS.TabIndex = 14
        Me.btnSesame_eNBS.Text = "eNBS"
        Me.btnSesame_eNBS.Visible = False
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Location = New System.Drawing.Point(8, 81)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(60, 13)
        Me.DescriptionLabel.TabIndex = 24
        Me.DescriptionLabel.Text = "Description"
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Location = New System.Drawing.Point(88, 81)
        Me.DescriptionTextBox.MaxLength = 40
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(184, 20)
        Me.DescriptionTextBox.TabIndex = 8
        '
        'ButtonReview
        '
        Me.ButtonReview.Enabled = False
        Me.ButtonReview.Location = New System.Drawing.Point(523, 81)
        Me.ButtonReview.Name = "ButtonReview"
        Me.ButtonReview.Size = New System.Drawing.Size(91, 23)
        Me.ButtonReview.TabIndex = 10
        Me.ButtonReview.Text = "Review"
        Me.ButtonReview.UseVisualStyleBackColor = True
        Me.ButtonReview.Visible = False
        '
        'ButtonApply
        '
        Me.ButtonApply.Enabled = False
        Me.ButtonApply.Location = New System.Drawing.Point(620, 81)
        Me.ButtonApply.Name = "ButtonApply"
        Me.ButtonApply.Size = New System.Drawing.Size(92, 23)
        Me.ButtonApply.TabIndex = 11
        Me.ButtonApply.Text = "Apply"
        Me.ButtonApply.UseVisualStyleBackColor = True
        Me.ButtonApply.Visible = False
        '
        'CheckBoxSubmittedExternally
        '
        Me.CheckBoxSubmittedExternally.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxSubmittedExternally.AutoSize = True
        Me.CheckBoxSubmittedExternally.Location = New System.Drawing.Point(200, 519)
        Me.CheckBoxSubmittedExternally.Name = "CheckBoxSubmittedExternally"
        Me.CheckBoxSubmittedExternally.Size = New System.Drawing.Size(121, 17)
        Me.CheckBoxSubmittedExternally.TabIndex = 13
        Me.CheckBoxSubmittedExternally.Text = "Submitted Externally"
        Me.CheckBoxSubmittedExternally.UseVisualStyleBackColor = True
        Me.CheckBoxSubmittedExternally.Visible = False
        '
        'CorporateRefLabel
        '
        Me.CorporateRefLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CorporateRefLabel.AutoSize = True
        Me.CorporateRefLabel.Location = New System.Drawing.Point(382, 521)
        Me.CorporateRefLabel.Name = "CorporateRefLabel"
        Me.CorporateRefLabel.Size = New System.Drawing.Size(82, 13)
        Me.CorporateRefLabel.TabIndex = 28
        Me.CorporateRefLabel.Text = "Sesame sale ref"
        Me.CorporateRefLabel.Visible = False
        '
        'CorporateRefTextBox
        '
        Me.CorporateRefTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CorporateRefTextBox.Location = New System.Drawing.Point(469, 517)
        Me.CorporateRefTextBox.MaxLength = 32
        Me.CorporateRefTextBox.Name = "CorporateRefTextBox"
        Me.CorporateRefTextBox.Size = New System.Drawing.Size(100, 20)
        Me.CorporateRefTextBox.TabIndex = 15
        Me.CorporateRefTextBox.Visible = False
        '
        'ReviewDate
        '
        Me.ReviewDate.BackColor = System.Drawing.Color.Transparent
        Me.ReviewDate.DateString = ""
        Me.ReviewDate.DisplayTime = False
        Me.ReviewDate.DontAllowFutureDates = False
        Me.ReviewDate.FutureDate = False
        Me.ReviewDate.Location = New System.Drawing.Point(384, 56)
        Me.ReviewDate.Name = "ReviewDate"
        Me.ReviewDate.NotMoreThan12MonthsAgo = False
        Me.ReviewDate.Size = New System.Drawing.Size(128, 24)
        Me.ReviewDate.TabIndex = 6
        '
        'PanelCorporateCustomControl
        '
        Me.PanelCorporateCustomControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelCorporateCustomControl.Location = New System.Drawing.Point(12, 504)
        Me.PanelCorporateCustomControl.Name = "PanelCorporateCustomControl"
        Me.PanelCorporateCustomControl.Size = New System.Drawing.Size(704, 10)
        Me.PanelCorporateCustomControl.TabIndex = 29
        '
        'ProductDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(728, 544)
        Me.Controls.Add(Me.PanelCorporateCustomControl)
        Me.Controls.Add(Me.CorporateRefTextBox)
        Me.Controls.Add(Me.CorporateRefLabel)
        Me.Controls.Add(Me.CheckBoxSubmittedExternally)
        Me.Controls.Add(Me.ButtonApply)
        Me.Controls.Add(Me.ButtonReview)
        Me.Controls.Add(Me.DescriptionTextBox)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.btnSesame_eNBS)
        Me.Controls.Add(Me.txtCaseRef)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.ReviewDate)
        Me.Controls.Add(Me.Provider)
        Me.Controls.Add(Me.cboPipeline)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Holders)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NewBusiness)
        Me.Controls.Add(Me.CloseWindow)
        Me.Controls.Add(Me.SubType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TypeList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tabs)
        Me.Controls.Add(Me.StatusList)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblPipeline)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProductDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product Details"
        Me.MortTab.ResumeLayout(False)
        Me.MortTabCo.ResumeLayout(False)
        Me.MortMaintab.ResumeLayout(False)
        Me.MortMaintab.PerformLayout()
        Me.GroupInsLinks.ResumeLayout(False)
        Me.SplitPanel.ResumeLayout(False)
        Me.SplitPanel.PerformLayout()
        Me.GroupMortSourcing.ResumeLayout(False)
        Me.TabMortApplication.ResumeLayout(False)
        Me.TabMortApplication.PerformLayout()
        Me.GroupBoxMTE.ResumeLayout(False)
        Me.CostsTab.ResumeLayout(False)
        Me.CostsTab.PerformLayout()
        Me.PropTab.ResumeLayout(False)
        Me.MortContactTab.ResumeLayout(False)
        Me.CaseFeesTab.ResumeLayout(False)
        CType(Me.CaseAccGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.AdminTab.ResumeLayout(False)
        Me.TasksTab.ResumeLayout(False)
        Me.NotesTab.ResumeLayout(False)
        Me.ComisTab.ResumeLayout(False)
        Me.ComisTab.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.ComsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabs.ResumeLayout(False)
        Me.Insure1.ResumeLayout(False)
        Me.insurancesubtab.ResumeLayout(False)
        Me.TermTab.ResumeLayout(False)
        Me.TermTab.PerformLayout()
        Me.GbTerm.ResumeLayout(False)
        Me.GbTerm.PerformLayout()
        Me.houseTab.ResumeLayout(False)
        Me.houseTab.PerformLayout()
        Me.CoverBox.ResumeLayout(False)
        Me.CoverBox.PerformLayout()
        Me.BuildBox.ResumeLayout(False)
        Me.BuildBox.PerformLayout()
        Me.IncomeProtection.ResumeLayout(False)
        Me.IncomeProtection.PerformLayout()
        Me.GrpBoxIncomeprotection.ResumeLayout(False)
        Me.GrpBoxIncomeprotection.PerformLayout()
        Me.MPPItab.ResumeLayout(False)
        Me.MPPItab.PerformLayout()
        Me.GroupBoxPPI.ResumeLayout(False)
        Me.GroupBoxPPI.PerformLayout()
        Me.InsuranceMain.ResumeLayout(False)
        Me.BCProp.ResumeLayout(False)
        Me.TabInsuranceReplacement.ResumeLayout(False)
        Me.DocumentsTab.ResumeLayout(False)
        Me.ComplianceTab.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.InvestTab.ResumeLayout(False)
        CType(Me.ErrorProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Provider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
