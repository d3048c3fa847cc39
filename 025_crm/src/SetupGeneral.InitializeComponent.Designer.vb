Partial Public Class SetupGeneral
    Inherits BaseScreen

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.AllAdvisors = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabMain = New System.Windows.Forms.TabPage
        Me.GroupBoxPasswordRules = New System.Windows.Forms.GroupBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.NumericUpDownLogginAttempts = New System.Windows.Forms.NumericUpDown
        Me.LbPasswordMin = New System.Windows.Forms.Label
        Me.LbPasswordMax = New System.Windows.Forms.Label
        Me.NumericUpDownPMinLen = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownPmaxLen = New System.Windows.Forms.NumericUpDown
        Me.Ckpasswordcontains1Didgitand1char = New System.Windows.Forms.CheckBox
        Me.CkPasswordNotSimilarTousername = New System.Windows.Forms.CheckBox
        Me.btpn = New System.Windows.Forms.Button
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.ProviderEmail = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtComplianceEmail = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtComplaintEmail = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtTerrCheckEmail = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.optAR = New System.Windows.Forms.RadioButton
        Me.optARNetwork = New System.Windows.Forms.RadioButton
        Me.chkDA = New System.Windows.Forms.RadioButton
        Me.txtFSAnumber = New System.Windows.Forms.TextBox
        Me.txtFirmName = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.LbFSANumber = New System.Windows.Forms.Label
        Me.txtContactDetails = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TabFactFind = New System.Windows.Forms.TabPage
        Me.EnableProspects = New System.Windows.Forms.CheckBox
        Me.chkAdvisorCaseAccounts = New System.Windows.Forms.CheckBox
        Me.Chklockproducts = New System.Windows.Forms.CheckBox
        Me.cboASUworkList = New System.Windows.Forms.ComboBox
        Me.chkDisableWorkListNewClient = New System.Windows.Forms.CheckBox
        Me.chkWorkListMustBeComplete = New System.Windows.Forms.CheckBox
        Me.chkAppDateOnlyAdmin = New System.Windows.Forms.CheckBox
        Me.chkAdvisorNoViewClosed = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.cboHomeWorkList = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboTermWorkList = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtProductStatus = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtClientStatus = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.ComboBoxFFSourcing = New System.Windows.Forms.ComboBox
        Me.chkMandatoryIndicator = New System.Windows.Forms.CheckBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.txtMonthsToAddInitialExpiryDate = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.CompletionAddDays = New System.Windows.Forms.TextBox
        Me.ExchangedAddDays = New System.Windows.Forms.TextBox
        Me.OfferedAddDays = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkFFsnaponChange = New System.Windows.Forms.CheckBox
        Me.chkFFsnaponApp = New System.Windows.Forms.CheckBox
        Me.MTempleList = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.chkMortFFsnap = New System.Windows.Forms.CheckBox
        Me.TabIDD = New System.Windows.Forms.TabPage
        Me.GroupBoxIDD = New System.Windows.Forms.GroupBox
        Me.chkIDDasPDF = New System.Windows.Forms.CheckBox
        Me.chkIDDMand = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.TemplateList3 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TemplateList2 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnCreateIDD = New System.Windows.Forms.Button
        Me.ShowIDD = New System.Windows.Forms.CheckBox
        Me.TemplateList1 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBoxRWL = New System.Windows.Forms.GroupBox
        Me.chkRWLasPDF = New System.Windows.Forms.CheckBox
        Me.chkRWLstandard = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.chkRWL = New System.Windows.Forms.CheckBox
        Me.cboRWLTemplate = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnRWL = New System.Windows.Forms.Button
        Me.TabGen = New System.Windows.Forms.TabPage
        Me.EnableMultiProductClosing = New System.Windows.Forms.CheckBox
        Me.AllowSnapshotDeletion = New System.Windows.Forms.CheckBox
        Me.ViewAuditData = New System.Windows.Forms.Button
        Me.GridConfigButton = New System.Windows.Forms.Button
        Me.AllowEditIntegrationLogin = New System.Windows.Forms.CheckBox
        Me.pnlLanvalor = New System.Windows.Forms.Panel
        Me.txtLenderAffordabilityCalculatorLinkURL = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.gbxHScard = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtHSCardLinkURL = New System.Windows.Forms.TextBox
        Me.lblHeadStartCard = New System.Windows.Forms.Label
        Me.txtHSCardLinkText = New System.Windows.Forms.TextBox
        Me.btnMonthlyMortgageCosts = New System.Windows.Forms.Button
        Me.txtUserGroupingLabel = New System.Windows.Forms.TextBox
        Me.lblUserGroupingLabel = New System.Windows.Forms.Label
        Me.chkUsersEditLetters = New System.Windows.Forms.CheckBox
        Me.btnNews = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtURL2 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtLinksTitle2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtURL1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtLinksTitle1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.chkLogAccess = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.StatusGrid = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.TabReports = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkFFuseStandardParas = New System.Windows.Forms.CheckBox
        Me.PanelFactFindTemplates = New System.Windows.Forms.Panel
        Me.cboFFSLGI = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboFFMort = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboFFSL = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cboFFGI = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.cboFFMortGI = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.chkPipeAllo = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtPipeline4 = New System.Windows.Forms.TextBox
        Me.txtPipeline3 = New System.Windows.Forms.TextBox
        Me.txtPipeline2 = New System.Windows.Forms.TextBox
        Me.txtPipeline1 = New System.Windows.Forms.TextBox
        Me.OnlineTab = New System.Windows.Forms.TabPage
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.chkOnlineFFenable = New System.Windows.Forms.CheckBox
        Me.chklstOnlineFFscreens = New System.Windows.Forms.CheckedListBox
        Me.txtProductRefPrefix = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.lblExcelVer = New System.Windows.Forms.Label
        Me.chkAutoReports = New System.Windows.Forms.CheckBox
        Me.btnCheckExcelVer = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.LinkLogin = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.MortLink = New System.Windows.Forms.LinkLabel
        Me.AssignedTo = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabDPA = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.RichTextBoxFooter = New System.Windows.Forms.RichTextBox
        Me.ContextMenuDPAfooter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemfooterCut = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemfooterPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemfooterSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.RichTextBoxMainText = New System.Windows.Forms.RichTextBox
        Me.ContextMenuDPAmain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DPAQuestionMustBeCompleted = New System.Windows.Forms.CheckBox
        Me.CheckBoxDPAisEnabled = New System.Windows.Forms.CheckBox
        Me.TabTasksAlerts = New System.Windows.Forms.TabPage
        Me.GroupBoxAdminReview = New System.Windows.Forms.GroupBox
        Me.CheckBoxReviewDisplayDebugInfo = New System.Windows.Forms.CheckBox
        Me.LabelReviewDefaultEndDate = New System.Windows.Forms.Label
        Me.LabelReviewDefaultStartDate = New System.Windows.Forms.Label
        Me.NumericUpDownReviewDefaultEndDate = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownReviewDefaultStartDate = New System.Windows.Forms.NumericUpDown
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.BNormal = New System.Windows.Forms.Button
        Me.LabelTAHigh = New System.Windows.Forms.Label
        Me.BLow = New System.Windows.Forms.Button
        Me.LabelTALow = New System.Windows.Forms.Label
        Me.BHigh = New System.Windows.Forms.Button
        Me.LabelTANormal = New System.Windows.Forms.Label
        Me.LbNormal = New System.Windows.Forms.Label
        Me.LbHigh = New System.Windows.Forms.Label
        Me.LbLow = New System.Windows.Forms.Label
        Me.Lists = New System.Windows.Forms.TabPage
        Me.ViewConfigurableLists = New crm.ViewConfigurableListSelectValuesList
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.SupplementaryDocuments1 = New crm.SupplementaryDocuments
        Me.ValuationScales = New System.Windows.Forms.TabPage
        Me.Label44 = New System.Windows.Forms.Label
        Me.ValuationVAT = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.ValuationInvoice = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.ValuationTypeProperties = New System.Windows.Forms.DataGridView
        Me.PropertyValueFrom = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PropertyValueTo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FeeType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClientFee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InstructionFee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValuationType = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.RemoveValuationTypeProperty = New System.Windows.Forms.Button
        Me.EditValuationTypeProperty = New System.Windows.Forms.Button
        Me.AddValuationTypeProperty = New System.Windows.Forms.Button
        Me.header = New crm.Header
        Me.TabControl1.SuspendLayout()
        Me.TabMain.SuspendLayout()
        Me.GroupBoxPasswordRules.SuspendLayout()
        CType(Me.NumericUpDownLogginAttempts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPMinLen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPmaxLen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabFactFind.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabIDD.SuspendLayout()
        Me.GroupBoxIDD.SuspendLayout()
        Me.GroupBoxRWL.SuspendLayout()
        Me.TabGen.SuspendLayout()
        Me.pnlLanvalor.SuspendLayout()
        Me.gbxHScard.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.StatusGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabReports.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.PanelFactFindTemplates.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.OnlineTab.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabDPA.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.ContextMenuDPAfooter.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.ContextMenuDPAmain.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabTasksAlerts.SuspendLayout()
        Me.GroupBoxAdminReview.SuspendLayout()
        CType(Me.NumericUpDownReviewDefaultEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownReviewDefaultStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.Lists.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ValuationScales.SuspendLayout()
        CType(Me.ValuationTypeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AllAdvisors
        '
        Me.AllAdvisors.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AllAdvisors.Location = New System.Drawing.Point(16, 16)
        Me.AllAdvisors.Name = "AllAdvisors"
        Me.AllAdvisors.Size = New System.Drawing.Size(328, 32)
        Me.AllAdvisors.TabIndex = 0
        Me.AllAdvisors.Text = "All users can be assigned to work (recommended) for loan/mortgage processing)"
        Me.AllAdvisors.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabMain)
        Me.TabControl1.Controls.Add(Me.TabFactFind)
        Me.TabControl1.Controls.Add(Me.TabIDD)
        Me.TabControl1.Controls.Add(Me.TabGen)
        Me.TabControl1.Controls.Add(Me.TabReports)
        Me.TabControl1.Controls.Add(Me.OnlineTab)
        Me.TabControl1.Controls.Add(Me.TabDPA)
        Me.TabControl1.Controls.Add(Me.TabTasksAlerts)
        Me.TabControl1.Controls.Add(Me.Lists)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.ValuationScales)
        Me.TabControl1.Location = New System.Drawing.Point(8, 46)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(822, 561)
        Me.TabControl1.TabIndex = 1
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.GroupBoxPasswordRules)
        Me.TabMain.Controls.Add(Me.btpn)
        Me.TabMain.Controls.Add(Me.GroupBox10)
        Me.TabMain.Controls.Add(Me.GroupBox9)
        Me.TabMain.Location = New System.Drawing.Point(4, 22)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.Size = New System.Drawing.Size(814, 535)
        Me.TabMain.TabIndex = 0
        Me.TabMain.Text = "Company Details"
        Me.TabMain.UseVisualStyleBackColor = True
        '
        'GroupBoxPasswordRules
        '
        Me.GroupBoxPasswordRules.Controls.Add(Me.Label45)
        Me.GroupBoxPasswordRules.Controls.Add(Me.NumericUpDownLogginAttempts)
        Me.GroupBoxPasswordRules.Controls.Add(Me.LbPasswordMin)
        Me.GroupBoxPasswordRules.Controls.Add(Me.LbPasswordMax)
        Me.GroupBoxPasswordRules.Controls.Add(Me.NumericUpDownPMinLen)
        Me.GroupBoxPasswordRules.Controls.Add(Me.NumericUpDownPmaxLen)
        Me.GroupBoxPasswordRules.Controls.Add(Me.Ckpasswordcontains1Didgitand1char)
        Me.GroupBoxPasswordRules.Controls.Add(Me.CkPasswordNotSimilarTousername)
        Me.GroupBoxPasswordRules.Location = New System.Drawing.Point(10, 343)
        Me.GroupBoxPasswordRules.Name = "GroupBoxPasswordRules"
        Me.GroupBoxPasswordRules.Size = New System.Drawing.Size(703, 151)
        Me.GroupBoxPasswordRules.TabIndex = 3
        Me.GroupBoxPasswordRules.TabStop = False
        Me.GroupBoxPasswordRules.Text = "Password Rules"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(361, 83)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(147, 52)
        Me.Label45.TabIndex = 7
        Me.Label45.Text = "The number of login attempts " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "allowed before the users " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "account is locked. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Set to 0 to disable this feature"
        '
        'NumericUpDownLogginAttempts
        '
        Me.NumericUpDownLogginAttempts.Location = New System.Drawing.Point(547, 80)
        Me.NumericUpDownLogginAttempts.Name = "NumericUpDownLogginAttempts"
        Me.NumericUpDownLogginAttempts.Size = New System.Drawing.Size(72, 20)
        Me.NumericUpDownLogginAttempts.TabIndex = 4
        '
        'LbPasswordMin
        '
        Me.LbPasswordMin.AutoSize = True
        Me.LbPasswordMin.Location = New System.Drawing.Point(361, 30)
        Me.LbPasswordMin.Name = "LbPasswordMin"
        Me.LbPasswordMin.Size = New System.Drawing.Size(133, 13)
        Me.LbPasswordMin.TabIndex = 5
        Me.LbPasswordMin.Text = "Password Minimum Length"
        '
        'LbPasswordMax
        '
        Me.LbPasswordMax.AutoSize = True
        Me.LbPasswordMax.Location = New System.Drawing.Point(361, 56)
        Me.LbPasswordMax.Name = "LbPasswordMax"
        Me.LbPasswordMax.Size = New System.Drawing.Size(136, 13)
        Me.LbPasswordMax.TabIndex = 4
        Me.LbPasswordMax.Text = "Password Maximum Length"
        '
        'NumericUpDownPMinLen
        '
        Me.NumericUpDownPMinLen.Location = New System.Drawing.Point(547, 27)
        Me.NumericUpDownPMinLen.Maximum = New Decimal(New Integer() {29, 0, 0, 0})
        Me.NumericUpDownPMinLen.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownPMinLen.Name = "NumericUpDownPMinLen"
        Me.NumericUpDownPMinLen.Size = New System.Drawing.Size(72, 20)
        Me.NumericUpDownPMinLen.TabIndex = 2
        Me.NumericUpDownPMinLen.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownPmaxLen
        '
        Me.NumericUpDownPmaxLen.Location = New System.Drawing.Point(547, 53)
        Me.NumericUpDownPmaxLen.Maximum = New Decimal(New Integer() {29, 0, 0, 0})
        Me.NumericUpDownPmaxLen.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownPmaxLen.Name = "NumericUpDownPmaxLen"
        Me.NumericUpDownPmaxLen.Size = New System.Drawing.Size(72, 20)
        Me.NumericUpDownPmaxLen.TabIndex = 3
        Me.NumericUpDownPmaxLen.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Ckpasswordcontains1Didgitand1char
        '
        Me.Ckpasswordcontains1Didgitand1char.AutoSize = True
        Me.Ckpasswordcontains1Didgitand1char.Location = New System.Drawing.Point(17, 54)
        Me.Ckpasswordcontains1Didgitand1char.Name = "Ckpasswordcontains1Didgitand1char"
        Me.Ckpasswordcontains1Didgitand1char.Size = New System.Drawing.Size(246, 30)
        Me.Ckpasswordcontains1Didgitand1char.TabIndex = 1
        Me.Ckpasswordcontains1Didgitand1char.Text = "Password must consist of at least one numeric " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and at least one alpha c" & _
            "haracter."
        Me.Ckpasswordcontains1Didgitand1char.UseVisualStyleBackColor = True
        '
        'CkPasswordNotSimilarTousername
        '
        Me.CkPasswordNotSimilarTousername.AutoSize = True
        Me.CkPasswordNotSimilarTousername.Location = New System.Drawing.Point(17, 30)
        Me.CkPasswordNotSimilarTousername.Name = "CkPasswordNotSimilarTousername"
        Me.CkPasswordNotSimilarTousername.Size = New System.Drawing.Size(244, 17)
        Me.CkPasswordNotSimilarTousername.TabIndex = 0
        Me.CkPasswordNotSimilarTousername.Text = "Password and Username cannot be the same "
        Me.CkPasswordNotSimilarTousername.UseVisualStyleBackColor = True
        '
        'btpn
        '
        Me.btpn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btpn.Location = New System.Drawing.Point(557, 299)
        Me.btpn.Name = "btpn"
        Me.btpn.Size = New System.Drawing.Size(136, 24)
        Me.btpn.TabIndex = 2
        Me.btpn.Text = "Tidy provider names"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ProviderEmail)
        Me.GroupBox10.Controls.Add(Me.Label40)
        Me.GroupBox10.Controls.Add(Me.txtComplianceEmail)
        Me.GroupBox10.Controls.Add(Me.Label33)
        Me.GroupBox10.Controls.Add(Me.txtComplaintEmail)
        Me.GroupBox10.Controls.Add(Me.Label30)
        Me.GroupBox10.Controls.Add(Me.txtTerrCheckEmail)
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 192)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(496, 131)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Email Alerts"
        '
        'ProviderEmail
        '
        Me.ProviderEmail.Location = New System.Drawing.Point(230, 98)
        Me.ProviderEmail.MaxLength = 50
        Me.ProviderEmail.Name = "ProviderEmail"
        Me.ProviderEmail.Size = New System.Drawing.Size(176, 20)
        Me.ProviderEmail.TabIndex = 6
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(16, 98)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(160, 16)
        Me.Label40.TabIndex = 7
        Me.Label40.Text = "New Provider auto alert e-mail to"
        Me.Label40.UseCompatibleTextRendering = True
        '
        'txtComplianceEmail
        '
        Me.txtComplianceEmail.Location = New System.Drawing.Point(230, 72)
        Me.txtComplianceEmail.MaxLength = 50
        Me.txtComplianceEmail.Name = "txtComplianceEmail"
        Me.txtComplianceEmail.Size = New System.Drawing.Size(176, 20)
        Me.txtComplianceEmail.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(16, 72)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(160, 16)
        Me.Label33.TabIndex = 5
        Me.Label33.Text = "Compliance auto alert e-mail to"
        Me.Label33.UseCompatibleTextRendering = True
        '
        'txtComplaintEmail
        '
        Me.txtComplaintEmail.Location = New System.Drawing.Point(230, 24)
        Me.txtComplaintEmail.MaxLength = 50
        Me.txtComplaintEmail.Name = "txtComplaintEmail"
        Me.txtComplaintEmail.Size = New System.Drawing.Size(176, 20)
        Me.txtComplaintEmail.TabIndex = 0
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(16, 24)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(160, 16)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Complaint auto alert e-mail to"
        Me.Label30.UseCompatibleTextRendering = True
        '
        'txtTerrCheckEmail
        '
        Me.txtTerrCheckEmail.Location = New System.Drawing.Point(230, 48)
        Me.txtTerrCheckEmail.MaxLength = 50
        Me.txtTerrCheckEmail.Name = "txtTerrCheckEmail"
        Me.txtTerrCheckEmail.Size = New System.Drawing.Size(176, 20)
        Me.txtTerrCheckEmail.TabIndex = 2
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(16, 48)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(208, 16)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "Terrorist List check auto alert e-mail to"
        Me.Label31.UseCompatibleTextRendering = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.optAR)
        Me.GroupBox9.Controls.Add(Me.optARNetwork)
        Me.GroupBox9.Controls.Add(Me.chkDA)
        Me.GroupBox9.Controls.Add(Me.txtFSAnumber)
        Me.GroupBox9.Controls.Add(Me.txtFirmName)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.LbFSANumber)
        Me.GroupBox9.Controls.Add(Me.txtContactDetails)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(496, 160)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Company Details"
        '
        'optAR
        '
        Me.optAR.Location = New System.Drawing.Point(96, 104)
        Me.optAR.Name = "optAR"
        Me.optAR.Size = New System.Drawing.Size(264, 16)
        Me.optAR.TabIndex = 6
        Me.optAR.Text = "Appointed Representative"
        '
        'optARNetwork
        '
        Me.optARNetwork.Location = New System.Drawing.Point(96, 88)
        Me.optARNetwork.Name = "optARNetwork"
        Me.optARNetwork.Size = New System.Drawing.Size(264, 16)
        Me.optARNetwork.TabIndex = 5
        Me.optARNetwork.Text = "AR Network"
        '
        'chkDA
        '
        Me.chkDA.Checked = True
        Me.chkDA.Location = New System.Drawing.Point(96, 73)
        Me.chkDA.Name = "chkDA"
        Me.chkDA.Size = New System.Drawing.Size(264, 16)
        Me.chkDA.TabIndex = 4
        Me.chkDA.TabStop = True
        Me.chkDA.Text = "Directly Authorised"
        '
        'txtFSAnumber
        '
        Me.txtFSAnumber.Location = New System.Drawing.Point(208, 47)
        Me.txtFSAnumber.MaxLength = 10
        Me.txtFSAnumber.Name = "txtFSAnumber"
        Me.txtFSAnumber.Size = New System.Drawing.Size(112, 20)
        Me.txtFSAnumber.TabIndex = 2
        '
        'txtFirmName
        '
        Me.txtFirmName.Location = New System.Drawing.Point(208, 24)
        Me.txtFirmName.Name = "txtFirmName"
        Me.txtFirmName.Size = New System.Drawing.Size(238, 20)
        Me.txtFirmName.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(16, 24)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(186, 20)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Firm Name"
        '
        'LbFSANumber
        '
        Me.LbFSANumber.Location = New System.Drawing.Point(16, 48)
        Me.LbFSANumber.Name = "LbFSANumber"
        Me.LbFSANumber.Size = New System.Drawing.Size(186, 16)
        Me.LbFSANumber.TabIndex = 3
        Me.LbFSANumber.Text = "FSA Number"
        '
        'txtContactDetails
        '
        Me.txtContactDetails.Location = New System.Drawing.Point(168, 129)
        Me.txtContactDetails.MaxLength = 50
        Me.txtContactDetails.Name = "txtContactDetails"
        Me.txtContactDetails.Size = New System.Drawing.Size(278, 20)
        Me.txtContactDetails.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(16, 131)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(168, 16)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "Main Menu - Contact Details"
        '
        'TabFactFind
        '
        Me.TabFactFind.Controls.Add(Me.EnableProspects)
        Me.TabFactFind.Controls.Add(Me.chkAdvisorCaseAccounts)
        Me.TabFactFind.Controls.Add(Me.Chklockproducts)
        Me.TabFactFind.Controls.Add(Me.cboASUworkList)
        Me.TabFactFind.Controls.Add(Me.chkDisableWorkListNewClient)
        Me.TabFactFind.Controls.Add(Me.chkWorkListMustBeComplete)
        Me.TabFactFind.Controls.Add(Me.chkAppDateOnlyAdmin)
        Me.TabFactFind.Controls.Add(Me.chkAdvisorNoViewClosed)
        Me.TabFactFind.Controls.Add(Me.Label23)
        Me.TabFactFind.Controls.Add(Me.cboHomeWorkList)
        Me.TabFactFind.Controls.Add(Me.Label22)
        Me.TabFactFind.Controls.Add(Me.cboTermWorkList)
        Me.TabFactFind.Controls.Add(Me.Label21)
        Me.TabFactFind.Controls.Add(Me.txtProductStatus)
        Me.TabFactFind.Controls.Add(Me.Label17)
        Me.TabFactFind.Controls.Add(Me.txtClientStatus)
        Me.TabFactFind.Controls.Add(Me.Label16)
        Me.TabFactFind.Controls.Add(Me.GroupBox4)
        Me.TabFactFind.Location = New System.Drawing.Point(4, 22)
        Me.TabFactFind.Name = "TabFactFind"
        Me.TabFactFind.Size = New System.Drawing.Size(814, 535)
        Me.TabFactFind.TabIndex = 3
        Me.TabFactFind.Text = "Sales Process"
        Me.TabFactFind.UseVisualStyleBackColor = True
        '
        'EnableProspects
        '
        Me.EnableProspects.Location = New System.Drawing.Point(11, 480)
        Me.EnableProspects.Name = "EnableProspects"
        Me.EnableProspects.Size = New System.Drawing.Size(280, 16)
        Me.EnableProspects.TabIndex = 13
        Me.EnableProspects.Text = "Enable Prospects"
        '
        'chkAdvisorCaseAccounts
        '
        Me.chkAdvisorCaseAccounts.AutoSize = True
        Me.chkAdvisorCaseAccounts.Location = New System.Drawing.Point(342, 457)
        Me.chkAdvisorCaseAccounts.Name = "chkAdvisorCaseAccounts"
        Me.chkAdvisorCaseAccounts.Size = New System.Drawing.Size(278, 17)
        Me.chkAdvisorCaseAccounts.TabIndex = 11
        Me.chkAdvisorCaseAccounts.Text = "Advisors can’t create case accounts paid out records"
        Me.chkAdvisorCaseAccounts.UseVisualStyleBackColor = True
        '
        'Chklockproducts
        '
        Me.Chklockproducts.AutoSize = True
        Me.Chklockproducts.Location = New System.Drawing.Point(11, 457)
        Me.Chklockproducts.Name = "Chklockproducts"
        Me.Chklockproducts.Size = New System.Drawing.Size(311, 17)
        Me.Chklockproducts.TabIndex = 10
        Me.Chklockproducts.Text = "Make product details locked after application date is entered"
        Me.Chklockproducts.UseVisualStyleBackColor = True
        '
        'cboASUworkList
        '
        Me.cboASUworkList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUworkList.Items.AddRange(New Object() {""})
        Me.cboASUworkList.Location = New System.Drawing.Point(307, 339)
        Me.cboASUworkList.Name = "cboASUworkList"
        Me.cboASUworkList.Size = New System.Drawing.Size(176, 21)
        Me.cboASUworkList.TabIndex = 3
        '
        'chkDisableWorkListNewClient
        '
        Me.chkDisableWorkListNewClient.Location = New System.Drawing.Point(283, 363)
        Me.chkDisableWorkListNewClient.Name = "chkDisableWorkListNewClient"
        Me.chkDisableWorkListNewClient.Size = New System.Drawing.Size(256, 16)
        Me.chkDisableWorkListNewClient.TabIndex = 5
        Me.chkDisableWorkListNewClient.Text = "Disable Work List on New Client Screen"
        '
        'chkWorkListMustBeComplete
        '
        Me.chkWorkListMustBeComplete.Location = New System.Drawing.Point(11, 363)
        Me.chkWorkListMustBeComplete.Name = "chkWorkListMustBeComplete"
        Me.chkWorkListMustBeComplete.Size = New System.Drawing.Size(280, 16)
        Me.chkWorkListMustBeComplete.TabIndex = 4
        Me.chkWorkListMustBeComplete.Text = "Work List must be complete to close product"
        '
        'chkAppDateOnlyAdmin
        '
        Me.chkAppDateOnlyAdmin.Location = New System.Drawing.Point(342, 480)
        Me.chkAppDateOnlyAdmin.Name = "chkAppDateOnlyAdmin"
        Me.chkAppDateOnlyAdmin.Size = New System.Drawing.Size(265, 16)
        Me.chkAppDateOnlyAdmin.TabIndex = 14
        Me.chkAppDateOnlyAdmin.Text = "Only administrators can set application date"
        '
        'chkAdvisorNoViewClosed
        '
        Me.chkAdvisorNoViewClosed.AutoSize = True
        Me.chkAdvisorNoViewClosed.Location = New System.Drawing.Point(11, 435)
        Me.chkAdvisorNoViewClosed.Name = "chkAdvisorNoViewClosed"
        Me.chkAdvisorNoViewClosed.Size = New System.Drawing.Size(442, 17)
        Me.chkAdvisorNoViewClosed.TabIndex = 8
        Me.chkAdvisorNoViewClosed.Text = "Only users with permission ""Can view closed clients"" can now view closed client " & _
            "records"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(11, 339)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(304, 16)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "ASU/MPPI Default Work List to create on application"
        '
        'cboHomeWorkList
        '
        Me.cboHomeWorkList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHomeWorkList.Items.AddRange(New Object() {""})
        Me.cboHomeWorkList.Location = New System.Drawing.Point(307, 307)
        Me.cboHomeWorkList.Name = "cboHomeWorkList"
        Me.cboHomeWorkList.Size = New System.Drawing.Size(176, 21)
        Me.cboHomeWorkList.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(11, 307)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(304, 16)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Home Insurance Default Work List to create on application"
        '
        'cboTermWorkList
        '
        Me.cboTermWorkList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTermWorkList.Items.AddRange(New Object() {""})
        Me.cboTermWorkList.Location = New System.Drawing.Point(307, 275)
        Me.cboTermWorkList.Name = "cboTermWorkList"
        Me.cboTermWorkList.Size = New System.Drawing.Size(176, 21)
        Me.cboTermWorkList.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(11, 275)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(304, 16)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Term Life/CIC Default Work List to create on application"
        '
        'txtProductStatus
        '
        Me.txtProductStatus.Location = New System.Drawing.Point(475, 395)
        Me.txtProductStatus.Name = "txtProductStatus"
        Me.txtProductStatus.Size = New System.Drawing.Size(152, 20)
        Me.txtProductStatus.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(339, 395)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(144, 16)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Product Status Description"
        '
        'txtClientStatus
        '
        Me.txtClientStatus.Location = New System.Drawing.Point(147, 395)
        Me.txtClientStatus.Name = "txtClientStatus"
        Me.txtClientStatus.Size = New System.Drawing.Size(152, 20)
        Me.txtClientStatus.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(11, 395)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(144, 16)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Client Status Description"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.ComboBoxFFSourcing)
        Me.GroupBox4.Controls.Add(Me.chkMandatoryIndicator)
        Me.GroupBox4.Controls.Add(Me.GroupBox12)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.CompletionAddDays)
        Me.GroupBox4.Controls.Add(Me.ExchangedAddDays)
        Me.GroupBox4.Controls.Add(Me.OfferedAddDays)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.chkFFsnaponChange)
        Me.GroupBox4.Controls.Add(Me.chkFFsnaponApp)
        Me.GroupBox4.Controls.Add(Me.MTempleList)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.chkMortFFsnap)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(659, 255)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Mortgage Options"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(13, 22)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(235, 13)
        Me.Label47.TabIndex = 17
        Me.Label47.Text = "Allow access to mortgage sourcing from fact find"
        '
        'ComboBoxFFSourcing
        '
        Me.ComboBoxFFSourcing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFFSourcing.FormattingEnabled = True
        Me.ComboBoxFFSourcing.Items.AddRange(New Object() {"Always", "When Fact Find Mortgage Tab is complete", "When Full Fact Find is complete"})
        Me.ComboBoxFFSourcing.Location = New System.Drawing.Point(264, 19)
        Me.ComboBoxFFSourcing.Name = "ComboBoxFFSourcing"
        Me.ComboBoxFFSourcing.Size = New System.Drawing.Size(248, 21)
        Me.ComboBoxFFSourcing.TabIndex = 0
        '
        'chkMandatoryIndicator
        '
        Me.chkMandatoryIndicator.AutoSize = True
        Me.chkMandatoryIndicator.Location = New System.Drawing.Point(16, 112)
        Me.chkMandatoryIndicator.Name = "chkMandatoryIndicator"
        Me.chkMandatoryIndicator.Size = New System.Drawing.Size(153, 17)
        Me.chkMandatoryIndicator.TabIndex = 4
        Me.chkMandatoryIndicator.Text = "Show mandatory indicators"
        Me.chkMandatoryIndicator.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtMonthsToAddInitialExpiryDate)
        Me.GroupBox12.Location = New System.Drawing.Point(299, 177)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(342, 65)
        Me.GroupBox12.TabIndex = 9
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Number of Months to add to review date when no Initial rate expiry date  is presen" & _
            "t"
        '
        'txtMonthsToAddInitialExpiryDate
        '
        Me.txtMonthsToAddInitialExpiryDate.Location = New System.Drawing.Point(6, 39)
        Me.txtMonthsToAddInitialExpiryDate.Name = "txtMonthsToAddInitialExpiryDate"
        Me.txtMonthsToAddInitialExpiryDate.Size = New System.Drawing.Size(100, 20)
        Me.txtMonthsToAddInitialExpiryDate.TabIndex = 0
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(176, 229)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(31, 13)
        Me.Label36.TabIndex = 15
        Me.Label36.Text = "Days"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(176, 203)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(31, 13)
        Me.Label37.TabIndex = 14
        Me.Label37.Text = "Days"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(176, 177)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(31, 13)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "Days"
        '
        'CompletionAddDays
        '
        Me.CompletionAddDays.Location = New System.Drawing.Point(106, 229)
        Me.CompletionAddDays.MaxLength = 3
        Me.CompletionAddDays.Name = "CompletionAddDays"
        Me.CompletionAddDays.Size = New System.Drawing.Size(64, 20)
        Me.CompletionAddDays.TabIndex = 8
        '
        'ExchangedAddDays
        '
        Me.ExchangedAddDays.Location = New System.Drawing.Point(106, 203)
        Me.ExchangedAddDays.MaxLength = 3
        Me.ExchangedAddDays.Name = "ExchangedAddDays"
        Me.ExchangedAddDays.Size = New System.Drawing.Size(64, 20)
        Me.ExchangedAddDays.TabIndex = 7
        '
        'OfferedAddDays
        '
        Me.OfferedAddDays.Location = New System.Drawing.Point(106, 177)
        Me.OfferedAddDays.MaxLength = 3
        Me.OfferedAddDays.Name = "OfferedAddDays"
        Me.OfferedAddDays.Size = New System.Drawing.Size(64, 20)
        Me.OfferedAddDays.TabIndex = 6
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(33, 229)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(57, 13)
        Me.Label35.TabIndex = 9
        Me.Label35.Text = "Completed"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(33, 203)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(55, 13)
        Me.Label34.TabIndex = 8
        Me.Label34.Text = "Exchange"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(33, 177)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 13)
        Me.Label27.TabIndex = 7
        Me.Label27.Text = "Offered"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(332, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Auto complete target dates with number of days from application date"
        '
        'chkFFsnaponChange
        '
        Me.chkFFsnaponChange.AutoSize = True
        Me.chkFFsnaponChange.Location = New System.Drawing.Point(16, 89)
        Me.chkFFsnaponChange.Name = "chkFFsnaponChange"
        Me.chkFFsnaponChange.Size = New System.Drawing.Size(286, 17)
        Me.chkFFsnaponChange.TabIndex = 3
        Me.chkFFsnaponChange.Text = "Take a snapshot of the fact find every time its changed"
        '
        'chkFFsnaponApp
        '
        Me.chkFFsnaponApp.AutoSize = True
        Me.chkFFsnaponApp.Location = New System.Drawing.Point(16, 66)
        Me.chkFFsnaponApp.Name = "chkFFsnaponApp"
        Me.chkFFsnaponApp.Size = New System.Drawing.Size(340, 17)
        Me.chkFFsnaponApp.TabIndex = 2
        Me.chkFFsnaponApp.Text = "Take a snapshot of the fact find when  mortgage app date entered"
        '
        'MTempleList
        '
        Me.MTempleList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MTempleList.Items.AddRange(New Object() {""})
        Me.MTempleList.Location = New System.Drawing.Point(216, 135)
        Me.MTempleList.Name = "MTempleList"
        Me.MTempleList.Size = New System.Drawing.Size(176, 21)
        Me.MTempleList.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 138)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(216, 16)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Default Work List to create on application"
        '
        'chkMortFFsnap
        '
        Me.chkMortFFsnap.AutoSize = True
        Me.chkMortFFsnap.Location = New System.Drawing.Point(16, 43)
        Me.chkMortFFsnap.Name = "chkMortFFsnap"
        Me.chkMortFFsnap.Size = New System.Drawing.Size(362, 17)
        Me.chkMortFFsnap.TabIndex = 1
        Me.chkMortFFsnap.Text = "Take a snapshot of the fact find when entering mortgage sourcing tools"
        '
        'TabIDD
        '
        Me.TabIDD.Controls.Add(Me.GroupBoxIDD)
        Me.TabIDD.Controls.Add(Me.GroupBoxRWL)
        Me.TabIDD.Location = New System.Drawing.Point(4, 22)
        Me.TabIDD.Name = "TabIDD"
        Me.TabIDD.Size = New System.Drawing.Size(814, 535)
        Me.TabIDD.TabIndex = 2
        Me.TabIDD.Text = "IDD/RWL"
        Me.TabIDD.UseVisualStyleBackColor = True
        '
        'GroupBoxIDD
        '
        Me.GroupBoxIDD.Controls.Add(Me.chkIDDasPDF)
        Me.GroupBoxIDD.Controls.Add(Me.chkIDDMand)
        Me.GroupBoxIDD.Controls.Add(Me.Button1)
        Me.GroupBoxIDD.Controls.Add(Me.Label15)
        Me.GroupBoxIDD.Controls.Add(Me.TemplateList3)
        Me.GroupBoxIDD.Controls.Add(Me.Label7)
        Me.GroupBoxIDD.Controls.Add(Me.TemplateList2)
        Me.GroupBoxIDD.Controls.Add(Me.Label6)
        Me.GroupBoxIDD.Controls.Add(Me.btnCreateIDD)
        Me.GroupBoxIDD.Controls.Add(Me.ShowIDD)
        Me.GroupBoxIDD.Controls.Add(Me.TemplateList1)
        Me.GroupBoxIDD.Controls.Add(Me.Label11)
        Me.GroupBoxIDD.Location = New System.Drawing.Point(16, 16)
        Me.GroupBoxIDD.Name = "GroupBoxIDD"
        Me.GroupBoxIDD.Size = New System.Drawing.Size(328, 280)
        Me.GroupBoxIDD.TabIndex = 0
        Me.GroupBoxIDD.TabStop = False
        Me.GroupBoxIDD.Text = "IDD"
        '
        'chkIDDasPDF
        '
        Me.chkIDDasPDF.Location = New System.Drawing.Point(8, 160)
        Me.chkIDDasPDF.Name = "chkIDDasPDF"
        Me.chkIDDasPDF.Size = New System.Drawing.Size(280, 16)
        Me.chkIDDasPDF.TabIndex = 8
        Me.chkIDDasPDF.Text = "Save IDD as read-only Adobe PDF file"
        '
        'chkIDDMand
        '
        Me.chkIDDMand.Location = New System.Drawing.Point(8, 136)
        Me.chkIDDMand.Name = "chkIDDMand"
        Me.chkIDDMand.Size = New System.Drawing.Size(280, 16)
        Me.chkIDDMand.TabIndex = 7
        Me.chkIDDMand.Text = "IDD must be provided before entering fact find"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(16, 240)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(160, 24)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Sample - Create IDD screen"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(16, 192)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(280, 48)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Note: To make IDD templates available in the Client Contact / Create IDD screen, p" & _
            "lease make all template descriptions start IDD."
        '
        'TemplateList3
        '
        Me.TemplateList3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TemplateList3.Items.AddRange(New Object() {""})
        Me.TemplateList3.Location = New System.Drawing.Point(93, 103)
        Me.TemplateList3.Name = "TemplateList3"
        Me.TemplateList3.Size = New System.Drawing.Size(224, 21)
        Me.TemplateList3.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(13, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Template 3"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TemplateList2
        '
        Me.TemplateList2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TemplateList2.Items.AddRange(New Object() {""})
        Me.TemplateList2.Location = New System.Drawing.Point(93, 79)
        Me.TemplateList2.Name = "TemplateList2"
        Me.TemplateList2.Size = New System.Drawing.Size(224, 21)
        Me.TemplateList2.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(13, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Template 2"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCreateIDD
        '
        Me.btnCreateIDD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCreateIDD.Location = New System.Drawing.Point(192, 240)
        Me.btnCreateIDD.Name = "btnCreateIDD"
        Me.btnCreateIDD.Size = New System.Drawing.Size(120, 24)
        Me.btnCreateIDD.TabIndex = 11
        Me.btnCreateIDD.Text = "Create IDD Template"
        Me.btnCreateIDD.Visible = False
        '
        'ShowIDD
        '
        Me.ShowIDD.Location = New System.Drawing.Point(8, 24)
        Me.ShowIDD.Name = "ShowIDD"
        Me.ShowIDD.Size = New System.Drawing.Size(192, 16)
        Me.ShowIDD.TabIndex = 0
        Me.ShowIDD.Text = "Enable IDD"
        '
        'TemplateList1
        '
        Me.TemplateList1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TemplateList1.Items.AddRange(New Object() {""})
        Me.TemplateList1.Location = New System.Drawing.Point(93, 55)
        Me.TemplateList1.Name = "TemplateList1"
        Me.TemplateList1.Size = New System.Drawing.Size(224, 21)
        Me.TemplateList1.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(13, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Template 1"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxRWL
        '
        Me.GroupBoxRWL.Controls.Add(Me.chkRWLasPDF)
        Me.GroupBoxRWL.Controls.Add(Me.chkRWLstandard)
        Me.GroupBoxRWL.Controls.Add(Me.Label14)
        Me.GroupBoxRWL.Controls.Add(Me.chkRWL)
        Me.GroupBoxRWL.Controls.Add(Me.cboRWLTemplate)
        Me.GroupBoxRWL.Controls.Add(Me.Label13)
        Me.GroupBoxRWL.Controls.Add(Me.btnRWL)
        Me.GroupBoxRWL.Location = New System.Drawing.Point(352, 16)
        Me.GroupBoxRWL.Name = "GroupBoxRWL"
        Me.GroupBoxRWL.Size = New System.Drawing.Size(312, 280)
        Me.GroupBoxRWL.TabIndex = 1
        Me.GroupBoxRWL.TabStop = False
        Me.GroupBoxRWL.Text = "Reason Why Letters"
        '
        'chkRWLasPDF
        '
        Me.chkRWLasPDF.Location = New System.Drawing.Point(35, 211)
        Me.chkRWLasPDF.Name = "chkRWLasPDF"
        Me.chkRWLasPDF.Size = New System.Drawing.Size(271, 16)
        Me.chkRWLasPDF.TabIndex = 9
        Me.chkRWLasPDF.Text = "Save RWL as read-only Adobe PDF file"
        '
        'chkRWLstandard
        '
        Me.chkRWLstandard.Location = New System.Drawing.Point(32, 56)
        Me.chkRWLstandard.Name = "chkRWLstandard"
        Me.chkRWLstandard.Size = New System.Drawing.Size(200, 16)
        Me.chkRWLstandard.TabIndex = 1
        Me.chkRWLstandard.Text = "Use Standard paragraphs"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(96, 160)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(184, 48)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Please insert <<RWL>> into the template where you want the ""Reason Why"" text plac" & _
            "ed."
        '
        'chkRWL
        '
        Me.chkRWL.Location = New System.Drawing.Point(15, 24)
        Me.chkRWL.Name = "chkRWL"
        Me.chkRWL.Size = New System.Drawing.Size(240, 16)
        Me.chkRWL.TabIndex = 0
        Me.chkRWL.Text = "Enable RWL"
        '
        'cboRWLTemplate
        '
        Me.cboRWLTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRWLTemplate.Items.AddRange(New Object() {""})
        Me.cboRWLTemplate.Location = New System.Drawing.Point(96, 128)
        Me.cboRWLTemplate.Name = "cboRWLTemplate"
        Me.cboRWLTemplate.Size = New System.Drawing.Size(184, 21)
        Me.cboRWLTemplate.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(32, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 16)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Template"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRWL
        '
        Me.btnRWL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRWL.Location = New System.Drawing.Point(32, 88)
        Me.btnRWL.Name = "btnRWL"
        Me.btnRWL.Size = New System.Drawing.Size(136, 24)
        Me.btnRWL.TabIndex = 2
        Me.btnRWL.Text = "Edit Reason why Letter"
        '
        'TabGen
        '
        Me.TabGen.Controls.Add(Me.EnableMultiProductClosing)
        Me.TabGen.Controls.Add(Me.AllowSnapshotDeletion)
        Me.TabGen.Controls.Add(Me.ViewAuditData)
        Me.TabGen.Controls.Add(Me.GridConfigButton)
        Me.TabGen.Controls.Add(Me.AllowEditIntegrationLogin)
        Me.TabGen.Controls.Add(Me.pnlLanvalor)
        Me.TabGen.Controls.Add(Me.txtUserGroupingLabel)
        Me.TabGen.Controls.Add(Me.lblUserGroupingLabel)
        Me.TabGen.Controls.Add(Me.chkUsersEditLetters)
        Me.TabGen.Controls.Add(Me.btnNews)
        Me.TabGen.Controls.Add(Me.GroupBox3)
        Me.TabGen.Controls.Add(Me.chkLogAccess)
        Me.TabGen.Controls.Add(Me.GroupBox1)
        Me.TabGen.Controls.Add(Me.AllAdvisors)
        Me.TabGen.Location = New System.Drawing.Point(4, 22)
        Me.TabGen.Name = "TabGen"
        Me.TabGen.Size = New System.Drawing.Size(814, 535)
        Me.TabGen.TabIndex = 4
        Me.TabGen.Text = "General"
        Me.TabGen.UseVisualStyleBackColor = True
        '
        'EnableMultiProductClosing
        '
        Me.EnableMultiProductClosing.AutoSize = True
        Me.EnableMultiProductClosing.Location = New System.Drawing.Point(16, 182)
        Me.EnableMultiProductClosing.Name = "EnableMultiProductClosing"
        Me.EnableMultiProductClosing.Size = New System.Drawing.Size(350, 17)
        Me.EnableMultiProductClosing.TabIndex = 13
        Me.EnableMultiProductClosing.Text = "Close all other products of same type when entering application date "
        Me.EnableMultiProductClosing.UseVisualStyleBackColor = True
        '
        'AllowSnapshotDeletion
        '
        Me.AllowSnapshotDeletion.Location = New System.Drawing.Point(16, 132)
        Me.AllowSnapshotDeletion.Name = "AllowSnapshotDeletion"
        Me.AllowSnapshotDeletion.Size = New System.Drawing.Size(267, 16)
        Me.AllowSnapshotDeletion.TabIndex = 4
        Me.AllowSnapshotDeletion.Text = "Allow fact find snapshots to be deleted"
        '
        'ViewAuditData
        '
        Me.ViewAuditData.Location = New System.Drawing.Point(94, 219)
        Me.ViewAuditData.Name = "ViewAuditData"
        Me.ViewAuditData.Size = New System.Drawing.Size(115, 23)
        Me.ViewAuditData.TabIndex = 7
        Me.ViewAuditData.Text = "View Audit Data"
        Me.ViewAuditData.UseVisualStyleBackColor = True
        '
        'GridConfigButton
        '
        Me.GridConfigButton.Location = New System.Drawing.Point(400, 219)
        Me.GridConfigButton.Name = "GridConfigButton"
        Me.GridConfigButton.Size = New System.Drawing.Size(214, 23)
        Me.GridConfigButton.TabIndex = 8
        Me.GridConfigButton.Text = "Customise columns shown in data grids"
        Me.GridConfigButton.UseVisualStyleBackColor = True
        '
        'AllowEditIntegrationLogin
        '
        Me.AllowEditIntegrationLogin.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AllowEditIntegrationLogin.Location = New System.Drawing.Point(16, 95)
        Me.AllowEditIntegrationLogin.Name = "AllowEditIntegrationLogin"
        Me.AllowEditIntegrationLogin.Size = New System.Drawing.Size(310, 32)
        Me.AllowEditIntegrationLogin.TabIndex = 3
        Me.AllowEditIntegrationLogin.Text = "Allow all users to manage training && competence and integration logins"
        Me.AllowEditIntegrationLogin.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'pnlLanvalor
        '
        Me.pnlLanvalor.Controls.Add(Me.txtLenderAffordabilityCalculatorLinkURL)
        Me.pnlLanvalor.Controls.Add(Me.Label46)
        Me.pnlLanvalor.Controls.Add(Me.gbxHScard)
        Me.pnlLanvalor.Controls.Add(Me.btnMonthlyMortgageCosts)
        Me.pnlLanvalor.Location = New System.Drawing.Point(14, 385)
        Me.pnlLanvalor.Name = "pnlLanvalor"
        Me.pnlLanvalor.Size = New System.Drawing.Size(612, 135)
        Me.pnlLanvalor.TabIndex = 11
        Me.pnlLanvalor.Visible = False
        '
        'txtLenderAffordabilityCalculatorLinkURL
        '
        Me.txtLenderAffordabilityCalculatorLinkURL.AcceptsReturn = True
        Me.txtLenderAffordabilityCalculatorLinkURL.Location = New System.Drawing.Point(133, 97)
        Me.txtLenderAffordabilityCalculatorLinkURL.MaxLength = 50
        Me.txtLenderAffordabilityCalculatorLinkURL.Name = "txtLenderAffordabilityCalculatorLinkURL"
        Me.txtLenderAffordabilityCalculatorLinkURL.Size = New System.Drawing.Size(241, 20)
        Me.txtLenderAffordabilityCalculatorLinkURL.TabIndex = 1
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(15, 97)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(119, 31)
        Me.Label46.TabIndex = 4
        Me.Label46.Text = "Lender Affordability Calculator URL"
        '
        'gbxHScard
        '
        Me.gbxHScard.Controls.Add(Me.Label28)
        Me.gbxHScard.Controls.Add(Me.txtHSCardLinkURL)
        Me.gbxHScard.Controls.Add(Me.lblHeadStartCard)
        Me.gbxHScard.Controls.Add(Me.txtHSCardLinkText)
        Me.gbxHScard.Location = New System.Drawing.Point(4, 7)
        Me.gbxHScard.Name = "gbxHScard"
        Me.gbxHScard.Size = New System.Drawing.Size(380, 81)
        Me.gbxHScard.TabIndex = 0
        Me.gbxHScard.TabStop = False
        Me.gbxHScard.Text = "Apply for Head Start card"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(11, 52)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(52, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Link URL"
        '
        'txtHSCardLinkURL
        '
        Me.txtHSCardLinkURL.AcceptsReturn = True
        Me.txtHSCardLinkURL.Location = New System.Drawing.Point(129, 49)
        Me.txtHSCardLinkURL.MaxLength = 50
        Me.txtHSCardLinkURL.Name = "txtHSCardLinkURL"
        Me.txtHSCardLinkURL.Size = New System.Drawing.Size(241, 20)
        Me.txtHSCardLinkURL.TabIndex = 1
        '
        'lblHeadStartCard
        '
        Me.lblHeadStartCard.AutoSize = True
        Me.lblHeadStartCard.Location = New System.Drawing.Point(11, 32)
        Me.lblHeadStartCard.Name = "lblHeadStartCard"
        Me.lblHeadStartCard.Size = New System.Drawing.Size(47, 13)
        Me.lblHeadStartCard.TabIndex = 0
        Me.lblHeadStartCard.Text = "Link text"
        '
        'txtHSCardLinkText
        '
        Me.txtHSCardLinkText.Location = New System.Drawing.Point(129, 25)
        Me.txtHSCardLinkText.MaxLength = 50
        Me.txtHSCardLinkText.Name = "txtHSCardLinkText"
        Me.txtHSCardLinkText.Size = New System.Drawing.Size(241, 20)
        Me.txtHSCardLinkText.TabIndex = 0
        '
        'btnMonthlyMortgageCosts
        '
        Me.btnMonthlyMortgageCosts.Location = New System.Drawing.Point(453, 0)
        Me.btnMonthlyMortgageCosts.Name = "btnMonthlyMortgageCosts"
        Me.btnMonthlyMortgageCosts.Size = New System.Drawing.Size(147, 23)
        Me.btnMonthlyMortgageCosts.TabIndex = 2
        Me.btnMonthlyMortgageCosts.Text = "Monthly Mortgage Costs"
        Me.btnMonthlyMortgageCosts.UseVisualStyleBackColor = True
        '
        'txtUserGroupingLabel
        '
        Me.txtUserGroupingLabel.Location = New System.Drawing.Point(130, 360)
        Me.txtUserGroupingLabel.MaxLength = 20
        Me.txtUserGroupingLabel.Name = "txtUserGroupingLabel"
        Me.txtUserGroupingLabel.Size = New System.Drawing.Size(153, 20)
        Me.txtUserGroupingLabel.TabIndex = 10
        '
        'lblUserGroupingLabel
        '
        Me.lblUserGroupingLabel.AutoSize = True
        Me.lblUserGroupingLabel.Location = New System.Drawing.Point(17, 363)
        Me.lblUserGroupingLabel.Name = "lblUserGroupingLabel"
        Me.lblUserGroupingLabel.Size = New System.Drawing.Size(98, 13)
        Me.lblUserGroupingLabel.TabIndex = 8
        Me.lblUserGroupingLabel.Text = "User grouping label"
        '
        'chkUsersEditLetters
        '
        Me.chkUsersEditLetters.Location = New System.Drawing.Point(16, 74)
        Me.chkUsersEditLetters.Name = "chkUsersEditLetters"
        Me.chkUsersEditLetters.Size = New System.Drawing.Size(208, 16)
        Me.chkUsersEditLetters.TabIndex = 2
        Me.chkUsersEditLetters.Text = "All users can edit templates"
        '
        'btnNews
        '
        Me.btnNews.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNews.Location = New System.Drawing.Point(16, 219)
        Me.btnNews.Name = "btnNews"
        Me.btnNews.Size = New System.Drawing.Size(72, 23)
        Me.btnNews.TabIndex = 6
        Me.btnNews.Text = "News"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtURL2)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtLinksTitle2)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtURL1)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtLinksTitle1)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(400, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(280, 152)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Main Menu Web Links"
        '
        'txtURL2
        '
        Me.txtURL2.Location = New System.Drawing.Point(48, 112)
        Me.txtURL2.Name = "txtURL2"
        Me.txtURL2.Size = New System.Drawing.Size(216, 20)
        Me.txtURL2.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "URL"
        '
        'txtLinksTitle2
        '
        Me.txtLinksTitle2.Location = New System.Drawing.Point(48, 88)
        Me.txtLinksTitle2.Name = "txtLinksTitle2"
        Me.txtLinksTitle2.Size = New System.Drawing.Size(216, 20)
        Me.txtLinksTitle2.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Title"
        '
        'txtURL1
        '
        Me.txtURL1.Location = New System.Drawing.Point(48, 50)
        Me.txtURL1.Name = "txtURL1"
        Me.txtURL1.Size = New System.Drawing.Size(216, 20)
        Me.txtURL1.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "URL"
        '
        'txtLinksTitle1
        '
        Me.txtLinksTitle1.Location = New System.Drawing.Point(48, 24)
        Me.txtLinksTitle1.Name = "txtLinksTitle1"
        Me.txtLinksTitle1.Size = New System.Drawing.Size(216, 20)
        Me.txtLinksTitle1.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Title"
        '
        'chkLogAccess
        '
        Me.chkLogAccess.Location = New System.Drawing.Point(16, 53)
        Me.chkLogAccess.Name = "chkLogAccess"
        Me.chkLogAccess.Size = New System.Drawing.Size(280, 16)
        Me.chkLogAccess.TabIndex = 1
        Me.chkLogAccess.Text = "Create a notes entry each time a product is opened"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.StatusGrid)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 248)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(600, 104)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Custom Status"
        Me.GroupBox1.Visible = False
        '
        'StatusGrid
        '
        Me.StatusGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.StatusGrid.CaptionVisible = False
        Me.StatusGrid.DataMember = ""
        Me.StatusGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.StatusGrid.Location = New System.Drawing.Point(16, 24)
        Me.StatusGrid.Name = "StatusGrid"
        Me.StatusGrid.Size = New System.Drawing.Size(440, 72)
        Me.StatusGrid.TabIndex = 0
        Me.StatusGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.StatusGrid
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "StatusFlag"
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "UID"
        Me.DataGridTextBoxColumn1.MappingName = "UID"
        Me.DataGridTextBoxColumn1.Width = 75
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Text"
        Me.DataGridTextBoxColumn2.MappingName = "OptionText"
        Me.DataGridTextBoxColumn2.NullText = ""
        Me.DataGridTextBoxColumn2.Width = 150
        '
        'TabReports
        '
        Me.TabReports.Controls.Add(Me.GroupBox6)
        Me.TabReports.Controls.Add(Me.chkPipeAllo)
        Me.TabReports.Controls.Add(Me.GroupBox5)
        Me.TabReports.Location = New System.Drawing.Point(4, 22)
        Me.TabReports.Name = "TabReports"
        Me.TabReports.Size = New System.Drawing.Size(814, 535)
        Me.TabReports.TabIndex = 5
        Me.TabReports.Text = "Reports/Fact Find"
        Me.TabReports.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkFFuseStandardParas)
        Me.GroupBox6.Controls.Add(Me.PanelFactFindTemplates)
        Me.GroupBox6.Location = New System.Drawing.Point(232, 16)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(432, 296)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Fact Find Templates"
        '
        'chkFFuseStandardParas
        '
        Me.chkFFuseStandardParas.Location = New System.Drawing.Point(16, 24)
        Me.chkFFuseStandardParas.Name = "chkFFuseStandardParas"
        Me.chkFFuseStandardParas.Size = New System.Drawing.Size(200, 16)
        Me.chkFFuseStandardParas.TabIndex = 0
        Me.chkFFuseStandardParas.Text = "Use Standard paragraphs"
        '
        'PanelFactFindTemplates
        '
        Me.PanelFactFindTemplates.Controls.Add(Me.cboFFSLGI)
        Me.PanelFactFindTemplates.Controls.Add(Me.Label19)
        Me.PanelFactFindTemplates.Controls.Add(Me.cboFFMort)
        Me.PanelFactFindTemplates.Controls.Add(Me.Label20)
        Me.PanelFactFindTemplates.Controls.Add(Me.cboFFSL)
        Me.PanelFactFindTemplates.Controls.Add(Me.Label26)
        Me.PanelFactFindTemplates.Controls.Add(Me.cboFFGI)
        Me.PanelFactFindTemplates.Controls.Add(Me.Label25)
        Me.PanelFactFindTemplates.Controls.Add(Me.cboFFMortGI)
        Me.PanelFactFindTemplates.Controls.Add(Me.Label24)
        Me.PanelFactFindTemplates.Location = New System.Drawing.Point(16, 48)
        Me.PanelFactFindTemplates.Name = "PanelFactFindTemplates"
        Me.PanelFactFindTemplates.Size = New System.Drawing.Size(360, 176)
        Me.PanelFactFindTemplates.TabIndex = 1
        '
        'cboFFSLGI
        '
        Me.cboFFSLGI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFFSLGI.Items.AddRange(New Object() {""})
        Me.cboFFSLGI.Location = New System.Drawing.Point(120, 128)
        Me.cboFFSLGI.Name = "cboFFSLGI"
        Me.cboFFSLGI.Size = New System.Drawing.Size(184, 21)
        Me.cboFFSLGI.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(0, 128)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(128, 16)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Secured Loans/GI"
        '
        'cboFFMort
        '
        Me.cboFFMort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFFMort.Items.AddRange(New Object() {""})
        Me.cboFFMort.Location = New System.Drawing.Point(120, 0)
        Me.cboFFMort.Name = "cboFFMort"
        Me.cboFFMort.Size = New System.Drawing.Size(184, 21)
        Me.cboFFMort.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(0, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(128, 16)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Mortgage Only"
        '
        'cboFFSL
        '
        Me.cboFFSL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFFSL.Items.AddRange(New Object() {""})
        Me.cboFFSL.Location = New System.Drawing.Point(120, 96)
        Me.cboFFSL.Name = "cboFFSL"
        Me.cboFFSL.Size = New System.Drawing.Size(184, 21)
        Me.cboFFSL.TabIndex = 6
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(0, 96)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(128, 16)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "Secured Loans"
        '
        'cboFFGI
        '
        Me.cboFFGI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFFGI.Items.AddRange(New Object() {""})
        Me.cboFFGI.Location = New System.Drawing.Point(120, 64)
        Me.cboFFGI.Name = "cboFFGI"
        Me.cboFFGI.Size = New System.Drawing.Size(184, 21)
        Me.cboFFGI.TabIndex = 4
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(0, 64)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(128, 16)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "GI Only"
        '
        'cboFFMortGI
        '
        Me.cboFFMortGI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFFMortGI.Items.AddRange(New Object() {""})
        Me.cboFFMortGI.Location = New System.Drawing.Point(120, 32)
        Me.cboFFMortGI.Name = "cboFFMortGI"
        Me.cboFFMortGI.Size = New System.Drawing.Size(184, 21)
        Me.cboFFMortGI.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(0, 32)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(128, 16)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Mortgage/GI"
        '
        'chkPipeAllo
        '
        Me.chkPipeAllo.Location = New System.Drawing.Point(24, 16)
        Me.chkPipeAllo.Name = "chkPipeAllo"
        Me.chkPipeAllo.Size = New System.Drawing.Size(160, 16)
        Me.chkPipeAllo.TabIndex = 0
        Me.chkPipeAllo.Text = "Pipeline Allocation Codes"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtPipeline4)
        Me.GroupBox5.Controls.Add(Me.txtPipeline3)
        Me.GroupBox5.Controls.Add(Me.txtPipeline2)
        Me.GroupBox5.Controls.Add(Me.txtPipeline1)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(200, 136)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        '
        'txtPipeline4
        '
        Me.txtPipeline4.Location = New System.Drawing.Point(24, 96)
        Me.txtPipeline4.Name = "txtPipeline4"
        Me.txtPipeline4.Size = New System.Drawing.Size(160, 20)
        Me.txtPipeline4.TabIndex = 3
        '
        'txtPipeline3
        '
        Me.txtPipeline3.Location = New System.Drawing.Point(24, 72)
        Me.txtPipeline3.Name = "txtPipeline3"
        Me.txtPipeline3.Size = New System.Drawing.Size(160, 20)
        Me.txtPipeline3.TabIndex = 2
        '
        'txtPipeline2
        '
        Me.txtPipeline2.Location = New System.Drawing.Point(24, 48)
        Me.txtPipeline2.Name = "txtPipeline2"
        Me.txtPipeline2.Size = New System.Drawing.Size(160, 20)
        Me.txtPipeline2.TabIndex = 1
        '
        'txtPipeline1
        '
        Me.txtPipeline1.Location = New System.Drawing.Point(24, 24)
        Me.txtPipeline1.Name = "txtPipeline1"
        Me.txtPipeline1.Size = New System.Drawing.Size(160, 20)
        Me.txtPipeline1.TabIndex = 0
        '
        'OnlineTab
        '
        Me.OnlineTab.Controls.Add(Me.GroupBox13)
        Me.OnlineTab.Controls.Add(Me.txtProductRefPrefix)
        Me.OnlineTab.Controls.Add(Me.Label5)
        Me.OnlineTab.Controls.Add(Me.GroupBox11)
        Me.OnlineTab.Controls.Add(Me.Label4)
        Me.OnlineTab.Controls.Add(Me.LinkLogin)
        Me.OnlineTab.Controls.Add(Me.Label3)
        Me.OnlineTab.Controls.Add(Me.MortLink)
        Me.OnlineTab.Controls.Add(Me.AssignedTo)
        Me.OnlineTab.Controls.Add(Me.Label2)
        Me.OnlineTab.Location = New System.Drawing.Point(4, 22)
        Me.OnlineTab.Name = "OnlineTab"
        Me.OnlineTab.Size = New System.Drawing.Size(814, 535)
        Me.OnlineTab.TabIndex = 6
        Me.OnlineTab.Text = "Online"
        Me.OnlineTab.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.chkOnlineFFenable)
        Me.GroupBox13.Controls.Add(Me.chklstOnlineFFscreens)
        Me.GroupBox13.Location = New System.Drawing.Point(19, 222)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(354, 148)
        Me.GroupBox13.TabIndex = 9
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Online Fact Find"
        '
        'chkOnlineFFenable
        '
        Me.chkOnlineFFenable.AutoSize = True
        Me.chkOnlineFFenable.Location = New System.Drawing.Point(16, 19)
        Me.chkOnlineFFenable.Name = "chkOnlineFFenable"
        Me.chkOnlineFFenable.Size = New System.Drawing.Size(59, 17)
        Me.chkOnlineFFenable.TabIndex = 0
        Me.chkOnlineFFenable.Text = "Enable"
        Me.chkOnlineFFenable.UseVisualStyleBackColor = True
        '
        'chklstOnlineFFscreens
        '
        Me.chklstOnlineFFscreens.FormattingEnabled = True
        Me.chklstOnlineFFscreens.Location = New System.Drawing.Point(16, 39)
        Me.chklstOnlineFFscreens.Name = "chklstOnlineFFscreens"
        Me.chklstOnlineFFscreens.Size = New System.Drawing.Size(321, 94)
        Me.chklstOnlineFFscreens.TabIndex = 1
        '
        'txtProductRefPrefix
        '
        Me.txtProductRefPrefix.Location = New System.Drawing.Point(280, 184)
        Me.txtProductRefPrefix.MaxLength = 5
        Me.txtProductRefPrefix.Name = "txtProductRefPrefix"
        Me.txtProductRefPrefix.Size = New System.Drawing.Size(64, 20)
        Me.txtProductRefPrefix.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(272, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Prefix for Auto-Generated Product Case References"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.lblExcelVer)
        Me.GroupBox11.Controls.Add(Me.chkAutoReports)
        Me.GroupBox11.Controls.Add(Me.btnCheckExcelVer)
        Me.GroupBox11.Location = New System.Drawing.Point(19, 387)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(640, 96)
        Me.GroupBox11.TabIndex = 10
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Automated Reports"
        '
        'lblExcelVer
        '
        Me.lblExcelVer.Location = New System.Drawing.Point(256, 32)
        Me.lblExcelVer.Name = "lblExcelVer"
        Me.lblExcelVer.Size = New System.Drawing.Size(336, 16)
        Me.lblExcelVer.TabIndex = 2
        '
        'chkAutoReports
        '
        Me.chkAutoReports.Enabled = False
        Me.chkAutoReports.Location = New System.Drawing.Point(16, 64)
        Me.chkAutoReports.Name = "chkAutoReports"
        Me.chkAutoReports.Size = New System.Drawing.Size(152, 16)
        Me.chkAutoReports.TabIndex = 1
        Me.chkAutoReports.Text = "Enable"
        '
        'btnCheckExcelVer
        '
        Me.btnCheckExcelVer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCheckExcelVer.Location = New System.Drawing.Point(16, 24)
        Me.btnCheckExcelVer.Name = "btnCheckExcelVer"
        Me.btnCheckExcelVer.Size = New System.Drawing.Size(232, 24)
        Me.btnCheckExcelVer.TabIndex = 0
        Me.btnCheckExcelVer.Text = "Check Version of Excel installed on server"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(368, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Login page for clients and introducers for view case progress"
        '
        'LinkLogin
        '
        Me.LinkLogin.Location = New System.Drawing.Point(16, 144)
        Me.LinkLogin.Name = "LinkLogin"
        Me.LinkLogin.Size = New System.Drawing.Size(424, 16)
        Me.LinkLogin.TabIndex = 5
        Me.LinkLogin.TabStop = True
        Me.LinkLogin.Text = "LinkLabel1"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(368, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "New enquiry page"
        '
        'MortLink
        '
        Me.MortLink.Location = New System.Drawing.Point(16, 48)
        Me.MortLink.Name = "MortLink"
        Me.MortLink.Size = New System.Drawing.Size(480, 16)
        Me.MortLink.TabIndex = 1
        Me.MortLink.TabStop = True
        Me.MortLink.Text = "LinkLabel1"
        '
        'AssignedTo
        '
        Me.AssignedTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AssignedTo.Location = New System.Drawing.Point(152, 72)
        Me.AssignedTo.Name = "AssignedTo"
        Me.AssignedTo.Size = New System.Drawing.Size(160, 21)
        Me.AssignedTo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Assign new web leads to"
        '
        'TabDPA
        '
        Me.TabDPA.Controls.Add(Me.GroupBox8)
        Me.TabDPA.Controls.Add(Me.GroupBox7)
        Me.TabDPA.Controls.Add(Me.GroupBox2)
        Me.TabDPA.Location = New System.Drawing.Point(4, 22)
        Me.TabDPA.Name = "TabDPA"
        Me.TabDPA.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDPA.Size = New System.Drawing.Size(814, 535)
        Me.TabDPA.TabIndex = 7
        Me.TabDPA.Text = "DPA"
        Me.TabDPA.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.RichTextBoxFooter)
        Me.GroupBox8.Location = New System.Drawing.Point(5, 447)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(796, 82)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Footer Text"
        '
        'RichTextBoxFooter
        '
        Me.RichTextBoxFooter.ContextMenuStrip = Me.ContextMenuDPAfooter
        Me.RichTextBoxFooter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxFooter.Location = New System.Drawing.Point(3, 16)
        Me.RichTextBoxFooter.Name = "RichTextBoxFooter"
        Me.RichTextBoxFooter.Size = New System.Drawing.Size(790, 63)
        Me.RichTextBoxFooter.TabIndex = 0
        Me.RichTextBoxFooter.Text = ""
        '
        'ContextMenuDPAfooter
        '
        Me.ContextMenuDPAfooter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemfooterCut, Me.ToolStripMenuItemfooterPaste, Me.ToolStripMenuItemfooterSelectAll})
        Me.ContextMenuDPAfooter.Name = "ContextMenuDPA"
        Me.ContextMenuDPAfooter.Size = New System.Drawing.Size(118, 70)
        '
        'ToolStripMenuItemfooterCut
        '
        Me.ToolStripMenuItemfooterCut.Name = "ToolStripMenuItemfooterCut"
        Me.ToolStripMenuItemfooterCut.Size = New System.Drawing.Size(117, 22)
        Me.ToolStripMenuItemfooterCut.Text = "Cut"
        '
        'ToolStripMenuItemfooterPaste
        '
        Me.ToolStripMenuItemfooterPaste.Name = "ToolStripMenuItemfooterPaste"
        Me.ToolStripMenuItemfooterPaste.Size = New System.Drawing.Size(117, 22)
        Me.ToolStripMenuItemfooterPaste.Text = "Paste"
        '
        'ToolStripMenuItemfooterSelectAll
        '
        Me.ToolStripMenuItemfooterSelectAll.Name = "ToolStripMenuItemfooterSelectAll"
        Me.ToolStripMenuItemfooterSelectAll.Size = New System.Drawing.Size(117, 22)
        Me.ToolStripMenuItemfooterSelectAll.Text = "Select All"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.RichTextBoxMainText)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 60)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(795, 381)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Main Text"
        '
        'RichTextBoxMainText
        '
        Me.RichTextBoxMainText.ContextMenuStrip = Me.ContextMenuDPAmain
        Me.RichTextBoxMainText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxMainText.Location = New System.Drawing.Point(3, 16)
        Me.RichTextBoxMainText.Name = "RichTextBoxMainText"
        Me.RichTextBoxMainText.Size = New System.Drawing.Size(789, 362)
        Me.RichTextBoxMainText.TabIndex = 0
        Me.RichTextBoxMainText.Text = ""
        '
        'ContextMenuDPAmain
        '
        Me.ContextMenuDPAmain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.PasteToolStripMenuItem, Me.SelectAllToolStripMenuItem})
        Me.ContextMenuDPAmain.Name = "ContextMenuDPA"
        Me.ContextMenuDPAmain.Size = New System.Drawing.Size(118, 70)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DPAQuestionMustBeCompleted)
        Me.GroupBox2.Controls.Add(Me.CheckBoxDPAisEnabled)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(796, 46)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Settings"
        '
        'DPAQuestionMustBeCompleted
        '
        Me.DPAQuestionMustBeCompleted.AutoSize = True
        Me.DPAQuestionMustBeCompleted.Location = New System.Drawing.Point(121, 19)
        Me.DPAQuestionMustBeCompleted.Name = "DPAQuestionMustBeCompleted"
        Me.DPAQuestionMustBeCompleted.Size = New System.Drawing.Size(298, 17)
        Me.DPAQuestionMustBeCompleted.TabIndex = 1
        Me.DPAQuestionMustBeCompleted.Text = "DPA question must be completed before entering fact find"
        Me.DPAQuestionMustBeCompleted.UseVisualStyleBackColor = True
        '
        'CheckBoxDPAisEnabled
        '
        Me.CheckBoxDPAisEnabled.AutoSize = True
        Me.CheckBoxDPAisEnabled.Location = New System.Drawing.Point(6, 19)
        Me.CheckBoxDPAisEnabled.Name = "CheckBoxDPAisEnabled"
        Me.CheckBoxDPAisEnabled.Size = New System.Drawing.Size(78, 17)
        Me.CheckBoxDPAisEnabled.TabIndex = 0
        Me.CheckBoxDPAisEnabled.Text = "is Enabled "
        Me.CheckBoxDPAisEnabled.UseVisualStyleBackColor = True
        '
        'TabTasksAlerts
        '
        Me.TabTasksAlerts.Controls.Add(Me.GroupBoxAdminReview)
        Me.TabTasksAlerts.Controls.Add(Me.GroupBox14)
        Me.TabTasksAlerts.Location = New System.Drawing.Point(4, 22)
        Me.TabTasksAlerts.Name = "TabTasksAlerts"
        Me.TabTasksAlerts.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTasksAlerts.Size = New System.Drawing.Size(814, 535)
        Me.TabTasksAlerts.TabIndex = 8
        Me.TabTasksAlerts.Text = "Tasks/Alerts/Reviews"
        Me.TabTasksAlerts.UseVisualStyleBackColor = True
        '
        'GroupBoxAdminReview
        '
        Me.GroupBoxAdminReview.Controls.Add(Me.CheckBoxReviewDisplayDebugInfo)
        Me.GroupBoxAdminReview.Controls.Add(Me.LabelReviewDefaultEndDate)
        Me.GroupBoxAdminReview.Controls.Add(Me.LabelReviewDefaultStartDate)
        Me.GroupBoxAdminReview.Controls.Add(Me.NumericUpDownReviewDefaultEndDate)
        Me.GroupBoxAdminReview.Controls.Add(Me.NumericUpDownReviewDefaultStartDate)
        Me.GroupBoxAdminReview.Location = New System.Drawing.Point(6, 128)
        Me.GroupBoxAdminReview.Name = "GroupBoxAdminReview"
        Me.GroupBoxAdminReview.Size = New System.Drawing.Size(293, 101)
        Me.GroupBoxAdminReview.TabIndex = 11
        Me.GroupBoxAdminReview.TabStop = False
        Me.GroupBoxAdminReview.Text = "Admin Review"
        '
        'CheckBoxReviewDisplayDebugInfo
        '
        Me.CheckBoxReviewDisplayDebugInfo.AutoSize = True
        Me.CheckBoxReviewDisplayDebugInfo.Location = New System.Drawing.Point(9, 77)
        Me.CheckBoxReviewDisplayDebugInfo.Name = "CheckBoxReviewDisplayDebugInfo"
        Me.CheckBoxReviewDisplayDebugInfo.Size = New System.Drawing.Size(116, 17)
        Me.CheckBoxReviewDisplayDebugInfo.TabIndex = 4
        Me.CheckBoxReviewDisplayDebugInfo.Text = "Display Debug Info"
        Me.CheckBoxReviewDisplayDebugInfo.UseVisualStyleBackColor = True
        '
        'LabelReviewDefaultEndDate
        '
        Me.LabelReviewDefaultEndDate.AutoSize = True
        Me.LabelReviewDefaultEndDate.Location = New System.Drawing.Point(6, 47)
        Me.LabelReviewDefaultEndDate.Name = "LabelReviewDefaultEndDate"
        Me.LabelReviewDefaultEndDate.Size = New System.Drawing.Size(214, 13)
        Me.LabelReviewDefaultEndDate.TabIndex = 3
        Me.LabelReviewDefaultEndDate.Text = "Default number of months to offset end date"
        '
        'LabelReviewDefaultStartDate
        '
        Me.LabelReviewDefaultStartDate.AutoSize = True
        Me.LabelReviewDefaultStartDate.Location = New System.Drawing.Point(6, 21)
        Me.LabelReviewDefaultStartDate.Name = "LabelReviewDefaultStartDate"
        Me.LabelReviewDefaultStartDate.Size = New System.Drawing.Size(216, 13)
        Me.LabelReviewDefaultStartDate.TabIndex = 2
        Me.LabelReviewDefaultStartDate.Text = "Default number of months to offset start date"
        '
        'NumericUpDownReviewDefaultEndDate
        '
        Me.NumericUpDownReviewDefaultEndDate.Location = New System.Drawing.Point(238, 45)
        Me.NumericUpDownReviewDefaultEndDate.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NumericUpDownReviewDefaultEndDate.Minimum = New Decimal(New Integer() {36, 0, 0, -2147483648})
        Me.NumericUpDownReviewDefaultEndDate.Name = "NumericUpDownReviewDefaultEndDate"
        Me.NumericUpDownReviewDefaultEndDate.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDownReviewDefaultEndDate.TabIndex = 1
        '
        'NumericUpDownReviewDefaultStartDate
        '
        Me.NumericUpDownReviewDefaultStartDate.Location = New System.Drawing.Point(238, 19)
        Me.NumericUpDownReviewDefaultStartDate.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NumericUpDownReviewDefaultStartDate.Minimum = New Decimal(New Integer() {36, 0, 0, -2147483648})
        Me.NumericUpDownReviewDefaultStartDate.Name = "NumericUpDownReviewDefaultStartDate"
        Me.NumericUpDownReviewDefaultStartDate.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDownReviewDefaultStartDate.TabIndex = 0
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.BNormal)
        Me.GroupBox14.Controls.Add(Me.LabelTAHigh)
        Me.GroupBox14.Controls.Add(Me.BLow)
        Me.GroupBox14.Controls.Add(Me.LabelTALow)
        Me.GroupBox14.Controls.Add(Me.BHigh)
        Me.GroupBox14.Controls.Add(Me.LabelTANormal)
        Me.GroupBox14.Controls.Add(Me.LbNormal)
        Me.GroupBox14.Controls.Add(Me.LbHigh)
        Me.GroupBox14.Controls.Add(Me.LbLow)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(275, 115)
        Me.GroupBox14.TabIndex = 10
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Task Priority Colours"
        '
        'BNormal
        '
        Me.BNormal.Location = New System.Drawing.Point(147, 77)
        Me.BNormal.Name = "BNormal"
        Me.BNormal.Size = New System.Drawing.Size(111, 23)
        Me.BNormal.TabIndex = 9
        Me.BNormal.Text = "Select Colour"
        Me.BNormal.UseVisualStyleBackColor = True
        '
        'LabelTAHigh
        '
        Me.LabelTAHigh.AutoSize = True
        Me.LabelTAHigh.Location = New System.Drawing.Point(15, 27)
        Me.LabelTAHigh.Name = "LabelTAHigh"
        Me.LabelTAHigh.Size = New System.Drawing.Size(29, 13)
        Me.LabelTAHigh.TabIndex = 1
        Me.LabelTAHigh.Text = "High"
        '
        'BLow
        '
        Me.BLow.Location = New System.Drawing.Point(147, 47)
        Me.BLow.Name = "BLow"
        Me.BLow.Size = New System.Drawing.Size(111, 23)
        Me.BLow.TabIndex = 8
        Me.BLow.Text = "Select Colour"
        Me.BLow.UseVisualStyleBackColor = True
        '
        'LabelTALow
        '
        Me.LabelTALow.AutoSize = True
        Me.LabelTALow.Location = New System.Drawing.Point(17, 52)
        Me.LabelTALow.Name = "LabelTALow"
        Me.LabelTALow.Size = New System.Drawing.Size(27, 13)
        Me.LabelTALow.TabIndex = 2
        Me.LabelTALow.Text = "Low"
        '
        'BHigh
        '
        Me.BHigh.Location = New System.Drawing.Point(147, 19)
        Me.BHigh.Name = "BHigh"
        Me.BHigh.Size = New System.Drawing.Size(111, 21)
        Me.BHigh.TabIndex = 7
        Me.BHigh.Text = "Select Colour"
        Me.BHigh.UseVisualStyleBackColor = True
        '
        'LabelTANormal
        '
        Me.LabelTANormal.AutoSize = True
        Me.LabelTANormal.Location = New System.Drawing.Point(15, 82)
        Me.LabelTANormal.Name = "LabelTANormal"
        Me.LabelTANormal.Size = New System.Drawing.Size(40, 13)
        Me.LabelTANormal.TabIndex = 3
        Me.LabelTANormal.Text = "Normal"
        '
        'LbNormal
        '
        Me.LbNormal.AutoSize = True
        Me.LbNormal.Location = New System.Drawing.Point(73, 82)
        Me.LbNormal.MinimumSize = New System.Drawing.Size(50, 0)
        Me.LbNormal.Name = "LbNormal"
        Me.LbNormal.Size = New System.Drawing.Size(50, 13)
        Me.LbNormal.TabIndex = 6
        '
        'LbHigh
        '
        Me.LbHigh.AutoSize = True
        Me.LbHigh.BackColor = System.Drawing.Color.OrangeRed
        Me.LbHigh.Location = New System.Drawing.Point(73, 27)
        Me.LbHigh.MinimumSize = New System.Drawing.Size(50, 0)
        Me.LbHigh.Name = "LbHigh"
        Me.LbHigh.Size = New System.Drawing.Size(50, 13)
        Me.LbHigh.TabIndex = 4
        Me.LbHigh.Text = " "
        '
        'LbLow
        '
        Me.LbLow.AutoSize = True
        Me.LbLow.BackColor = System.Drawing.Color.Gainsboro
        Me.LbLow.Location = New System.Drawing.Point(73, 52)
        Me.LbLow.MinimumSize = New System.Drawing.Size(50, 0)
        Me.LbLow.Name = "LbLow"
        Me.LbLow.Size = New System.Drawing.Size(50, 13)
        Me.LbLow.TabIndex = 5
        '
        'Lists
        '
        Me.Lists.Controls.Add(Me.ViewConfigurableLists)
        Me.Lists.Location = New System.Drawing.Point(4, 22)
        Me.Lists.Name = "Lists"
        Me.Lists.Padding = New System.Windows.Forms.Padding(3)
        Me.Lists.Size = New System.Drawing.Size(814, 535)
        Me.Lists.TabIndex = 9
        Me.Lists.Text = "Lists"
        Me.Lists.UseVisualStyleBackColor = True
        '
        'ViewConfigurableLists
        '
        Me.ViewConfigurableLists.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ViewConfigurableLists.Location = New System.Drawing.Point(6, 6)
        Me.ViewConfigurableLists.Name = "ViewConfigurableLists"
        Me.ViewConfigurableLists.Size = New System.Drawing.Size(754, 523)
        Me.ViewConfigurableLists.TabIndex = 8
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.SupplementaryDocuments1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(814, 535)
        Me.TabPage2.TabIndex = 10
        Me.TabPage2.Text = "Other Documents"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SupplementaryDocuments1
        '
        Me.SupplementaryDocuments1.Location = New System.Drawing.Point(16, 17)
        Me.SupplementaryDocuments1.Name = "SupplementaryDocuments1"
        Me.SupplementaryDocuments1.Size = New System.Drawing.Size(558, 318)
        Me.SupplementaryDocuments1.TabIndex = 0
        '
        'ValuationScales
        '
        Me.ValuationScales.Controls.Add(Me.Label44)
        Me.ValuationScales.Controls.Add(Me.ValuationVAT)
        Me.ValuationScales.Controls.Add(Me.Label43)
        Me.ValuationScales.Controls.Add(Me.ValuationInvoice)
        Me.ValuationScales.Controls.Add(Me.Label42)
        Me.ValuationScales.Controls.Add(Me.ValuationTypeProperties)
        Me.ValuationScales.Controls.Add(Me.ValuationType)
        Me.ValuationScales.Controls.Add(Me.Label41)
        Me.ValuationScales.Controls.Add(Me.RemoveValuationTypeProperty)
        Me.ValuationScales.Controls.Add(Me.EditValuationTypeProperty)
        Me.ValuationScales.Controls.Add(Me.AddValuationTypeProperty)
        Me.ValuationScales.Location = New System.Drawing.Point(4, 22)
        Me.ValuationScales.Name = "ValuationScales"
        Me.ValuationScales.Size = New System.Drawing.Size(814, 535)
        Me.ValuationScales.TabIndex = 11
        Me.ValuationScales.Text = "Valuation Scales"
        Me.ValuationScales.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(171, 326)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(15, 13)
        Me.Label44.TabIndex = 18
        Me.Label44.Text = "%"
        '
        'ValuationVAT
        '
        Me.ValuationVAT.Location = New System.Drawing.Point(107, 323)
        Me.ValuationVAT.Name = "ValuationVAT"
        Me.ValuationVAT.Size = New System.Drawing.Size(58, 20)
        Me.ValuationVAT.TabIndex = 17
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(23, 323)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(28, 13)
        Me.Label43.TabIndex = 16
        Me.Label43.Text = "VAT"
        '
        'ValuationInvoice
        '
        Me.ValuationInvoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ValuationInvoice.FormattingEnabled = True
        Me.ValuationInvoice.Location = New System.Drawing.Point(107, 296)
        Me.ValuationInvoice.Name = "ValuationInvoice"
        Me.ValuationInvoice.Size = New System.Drawing.Size(183, 21)
        Me.ValuationInvoice.TabIndex = 15
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(23, 296)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(42, 13)
        Me.Label42.TabIndex = 14
        Me.Label42.Text = "Invoice"
        '
        'ValuationTypeProperties
        '
        Me.ValuationTypeProperties.AllowUserToAddRows = False
        Me.ValuationTypeProperties.AllowUserToDeleteRows = False
        Me.ValuationTypeProperties.AllowUserToOrderColumns = True
        Me.ValuationTypeProperties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ValuationTypeProperties.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.ValuationTypeProperties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ValuationTypeProperties.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PropertyValueFrom, Me.PropertyValueTo, Me.FeeType, Me.ClientFee, Me.InstructionFee})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValuationTypeProperties.DefaultCellStyle = DataGridViewCellStyle12
        Me.ValuationTypeProperties.Location = New System.Drawing.Point(26, 59)
        Me.ValuationTypeProperties.MultiSelect = False
        Me.ValuationTypeProperties.Name = "ValuationTypeProperties"
        Me.ValuationTypeProperties.ReadOnly = True
        Me.ValuationTypeProperties.Size = New System.Drawing.Size(765, 166)
        Me.ValuationTypeProperties.TabIndex = 13
        '
        'PropertyValueFrom
        '
        Me.PropertyValueFrom.DataPropertyName = "PropertyValueFrom"
        Me.PropertyValueFrom.HeaderText = "Property Value From"
        Me.PropertyValueFrom.Name = "PropertyValueFrom"
        Me.PropertyValueFrom.ReadOnly = True
        Me.PropertyValueFrom.Width = 140
        '
        'PropertyValueTo
        '
        Me.PropertyValueTo.DataPropertyName = "PropertyValueTo"
        Me.PropertyValueTo.HeaderText = "Property Value To"
        Me.PropertyValueTo.Name = "PropertyValueTo"
        Me.PropertyValueTo.ReadOnly = True
        Me.PropertyValueTo.Width = 140
        '
        'FeeType
        '
        Me.FeeType.DataPropertyName = "FeeType"
        Me.FeeType.HeaderText = "Valuation Fee Type"
        Me.FeeType.Name = "FeeType"
        Me.FeeType.ReadOnly = True
        Me.FeeType.Width = 140
        '
        'ClientFee
        '
        Me.ClientFee.DataPropertyName = "ClientFee"
        Me.ClientFee.HeaderText = "Client Fee"
        Me.ClientFee.Name = "ClientFee"
        Me.ClientFee.ReadOnly = True
        '
        'InstructionFee
        '
        Me.InstructionFee.DataPropertyName = "InstructionFee"
        Me.InstructionFee.HeaderText = "Instruction Fee"
        Me.InstructionFee.Name = "InstructionFee"
        Me.InstructionFee.ReadOnly = True
        Me.InstructionFee.Width = 120
        '
        'ValuationType
        '
        Me.ValuationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ValuationType.FormattingEnabled = True
        Me.ValuationType.Items.AddRange(New Object() {"Standard", "Homebuyers", "Full Structual"})
        Me.ValuationType.Location = New System.Drawing.Point(107, 23)
        Me.ValuationType.Name = "ValuationType"
        Me.ValuationType.Size = New System.Drawing.Size(183, 21)
        Me.ValuationType.TabIndex = 11
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(23, 23)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(78, 13)
        Me.Label41.TabIndex = 10
        Me.Label41.Text = "Valuation Type"
        '
        'RemoveValuationTypeProperty
        '
        Me.RemoveValuationTypeProperty.Enabled = False
        Me.RemoveValuationTypeProperty.Location = New System.Drawing.Point(668, 242)
        Me.RemoveValuationTypeProperty.Name = "RemoveValuationTypeProperty"
        Me.RemoveValuationTypeProperty.Size = New System.Drawing.Size(75, 23)
        Me.RemoveValuationTypeProperty.TabIndex = 9
        Me.RemoveValuationTypeProperty.Text = "Remove"
        Me.RemoveValuationTypeProperty.UseVisualStyleBackColor = True
        '
        'EditValuationTypeProperty
        '
        Me.EditValuationTypeProperty.Enabled = False
        Me.EditValuationTypeProperty.Location = New System.Drawing.Point(587, 242)
        Me.EditValuationTypeProperty.Name = "EditValuationTypeProperty"
        Me.EditValuationTypeProperty.Size = New System.Drawing.Size(75, 23)
        Me.EditValuationTypeProperty.TabIndex = 8
        Me.EditValuationTypeProperty.Text = "Edit"
        Me.EditValuationTypeProperty.UseVisualStyleBackColor = True
        '
        'AddValuationTypeProperty
        '
        Me.AddValuationTypeProperty.Location = New System.Drawing.Point(506, 242)
        Me.AddValuationTypeProperty.Name = "AddValuationTypeProperty"
        Me.AddValuationTypeProperty.Size = New System.Drawing.Size(75, 23)
        Me.AddValuationTypeProperty.TabIndex = 7
        Me.AddValuationTypeProperty.Text = "Add"
        Me.AddValuationTypeProperty.UseVisualStyleBackColor = True
        '
        'header
        '
        Me.header.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.header.Dock = System.Windows.Forms.DockStyle.Top
        Me.header.Location = New System.Drawing.Point(0, 0)
        Me.header.Name = "header"
        Me.header.Size = New System.Drawing.Size(833, 40)
        Me.header.TabIndex = 2
        Me.header.Title = "General"
        '
        'SetupGeneral
        '
        Me.Controls.Add(Me.header)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "SetupGeneral"
        Me.Size = New System.Drawing.Size(833, 610)
        Me.TabControl1.ResumeLayout(False)
        Me.TabMain.ResumeLayout(False)
        Me.GroupBoxPasswordRules.ResumeLayout(False)
        Me.GroupBoxPasswordRules.PerformLayout()
        CType(Me.NumericUpDownLogginAttempts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPMinLen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPmaxLen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabFactFind.ResumeLayout(False)
        Me.TabFactFind.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabIDD.ResumeLayout(False)
        Me.GroupBoxIDD.ResumeLayout(False)
        Me.GroupBoxRWL.ResumeLayout(False)
        Me.TabGen.ResumeLayout(False)
        Me.TabGen.PerformLayout()
        Me.pnlLanvalor.ResumeLayout(False)
        Me.pnlLanvalor.PerformLayout()
        Me.gbxHScard.ResumeLayout(False)
        Me.gbxHScard.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.StatusGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabReports.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.PanelFactFindTemplates.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.OnlineTab.ResumeLayout(False)
        Me.OnlineTab.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.TabDPA.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.ContextMenuDPAfooter.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.ContextMenuDPAmain.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabTasksAlerts.ResumeLayout(False)
        Me.GroupBoxAdminReview.ResumeLayout(False)
        Me.GroupBoxAdminReview.PerformLayout()
        CType(Me.NumericUpDownReviewDefaultEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownReviewDefaultStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.Lists.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ValuationScales.ResumeLayout(False)
        Me.ValuationScales.PerformLayout()
        CType(Me.ValuationTypeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
