Namespace FactFindNew
Partial Class NewMortgage
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LabelOtherMortgages = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboTenure = New System.Windows.Forms.ComboBox
        Me.PanelLease = New System.Windows.Forms.Panel
        Me.txtLease = New crm.NumberBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabProperty = New System.Windows.Forms.TabPage
        Me.txtMainReasonForBuying = New System.Windows.Forms.TextBox
        Me.PanelMoreProp = New System.Windows.Forms.Panel
        Me.optClearOthMort = New crm.OptionYesNo
        Me.optOthMort = New crm.OptionYesNo
        Me.optMainRes = New crm.OptionYesNo
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbl40PercentQuestion = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlPink = New System.Windows.Forms.Panel
        Me.txtStoreys = New crm.NumberBox
        Me.txtFlatFloor = New crm.NumberBox
        Me.txtExpectedIncome = New crm.NumberBox
        Me.optNewBuild = New crm.OptionYesNo
        Me.lblNewBuild = New System.Windows.Forms.Label
        Me.lblMainReasonForBuying = New System.Windows.Forms.Label
        Me.optExLA = New crm.OptionYesNo
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtBusType = New System.Windows.Forms.TextBox
        Me.optAboveCP = New crm.OptionYesNo
        Me.lblBusType = New System.Windows.Forms.Label
        Me.lblAboveCP = New System.Windows.Forms.Label
        Me.lblStoreys = New System.Windows.Forms.Label
        Me.lblFlatFloor = New System.Windows.Forms.Label
        Me.txtTenant = New System.Windows.Forms.TextBox
        Me.lblTenant = New System.Windows.Forms.Label
        Me.lblExpectedRent = New System.Windows.Forms.Label
        Me.optOnlyProp = New crm.OptionYesNo
        Me.opt40PercentQuestion = New crm.OptionYesNo
        Me.optSharedOwner = New crm.OptMore
        Me.OptPropNonStd = New crm.OptMore
        Me.MortProperty = New crm.PropertyDetails
        Me.cboLoanType = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtSecLoanReason = New System.Windows.Forms.TextBox
        Me.lblSecLoanReason = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.LabelInterestOnlyAmount = New System.Windows.Forms.Label
        Me.LabelRepaymentMethod = New System.Windows.Forms.Label
        Me.NumberBoxInterestOnlyAmount = New crm.NumberBox
        Me.ComboBoxRepaymentMethod = New System.Windows.Forms.ComboBox
        Me.numHouseAmount = New crm.NumberBox
        Me.numLoanAmount = New crm.NumberBox
        Me.numTerm = New crm.NumberBox
        Me.txtEquitySavingsAvailable = New crm.NumberBox
        Me.numDeposit = New crm.NumberBox
        Me.txtCostOfMoving = New crm.NumberBox
        Me.btnCostOfMovingAnalysis = New System.Windows.Forms.Button
        Me.lblCostOfMoving = New System.Windows.Forms.Label
        Me.lblEquitySavings = New System.Windows.Forms.Label
        Me.LTV = New System.Windows.Forms.TextBox
        Me.SecuredLoans = New System.Windows.Forms.GroupBox
        Me.ButtonSecureLoans = New System.Windows.Forms.Button
        Me.pnlSecuredLoan = New System.Windows.Forms.Panel
        Me.optAddBorrow = New crm.OptionYesNo
        Me.Label20 = New System.Windows.Forms.Label
        Me.pnlAddBorrow = New System.Windows.Forms.Panel
        Me.txtAddAmount = New crm.NumberBox
        Me.lblAddReason = New System.Windows.Forms.Label
        Me.txtAddReason = New System.Windows.Forms.TextBox
        Me.lblAddAmount = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtDepsitSource = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.PanelValuation = New System.Windows.Forms.Panel
        Me.txtValuation = New crm.NumberBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.pnlPinkExplanatory = New System.Windows.Forms.Panel
        Me.lblPinkExplanatory9 = New System.Windows.Forms.Label
        Me.lblPinkExplanatory8 = New System.Windows.Forms.Label
        Me.lblPinkExplanatory7 = New System.Windows.Forms.Label
        Me.lblPinkExplanatory6 = New System.Windows.Forms.Label
        Me.lblPinkExplanatory5 = New System.Windows.Forms.Label
        Me.lblPinkExplanatory4 = New System.Windows.Forms.Label
        Me.lblPinkExplanatory3 = New System.Windows.Forms.Label
        Me.lblPinkExplanatory2 = New System.Windows.Forms.Label
        Me.lblPinkExplanatory = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.mandatoryExtenderNewMortgage = New crm.MandatoryExtender(Me.components)
        Me.ButtonConveyancing = New System.Windows.Forms.Button
        Me.PanelLease.SuspendLayout()
        Me.TabProperty.SuspendLayout()
        Me.PanelMoreProp.SuspendLayout()
        Me.pnlPink.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SecuredLoans.SuspendLayout()
        Me.pnlSecuredLoan.SuspendLayout()
        Me.pnlAddBorrow.SuspendLayout()
        Me.PanelValuation.SuspendLayout()
        Me.pnlPinkExplanatory.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 295)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(188, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Will this be the only property you own?"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(13, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Loan Amount"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 271)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(237, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Are you buying on a Shared Ownership scheme?"
        '
        'LabelOtherMortgages
        '
        Me.LabelOtherMortgages.Location = New System.Drawing.Point(408, 35)
        Me.LabelOtherMortgages.Name = "LabelOtherMortgages"
        Me.LabelOtherMortgages.Size = New System.Drawing.Size(186, 34)
        Me.LabelOtherMortgages.TabIndex = 23
        Me.LabelOtherMortgages.Text = "Ensure details of all mortgages are entered via Current Mortgages Tab"
        Me.LabelOtherMortgages.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 247)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(401, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Is the property of non-standard construction (ie thatched roof, barn conversion e" & _
            "tc)?"
        '
        'cboTenure
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.cboTenure, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.cboTenure, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.cboTenure, Nothing)
        Me.cboTenure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTenure.Items.AddRange(New Object() {"Freehold", "Leasehold", "Feuhold", "Commonhold", "Flying Freehold"})
        Me.cboTenure.Location = New System.Drawing.Point(55, 217)
        Me.cboTenure.Name = "cboTenure"
        Me.cboTenure.Size = New System.Drawing.Size(144, 21)
        Me.cboTenure.TabIndex = 1
        '
        'PanelLease
        '
        Me.PanelLease.Controls.Add(Me.txtLease)
        Me.PanelLease.Controls.Add(Me.Label3)
        Me.PanelLease.Enabled = False
        Me.PanelLease.Location = New System.Drawing.Point(248, 212)
        Me.PanelLease.Name = "PanelLease"
        Me.PanelLease.Size = New System.Drawing.Size(198, 32)
        Me.PanelLease.TabIndex = 2
        Me.PanelLease.Visible = False
        '
        'txtLease
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtLease, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtLease, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtLease, Nothing)
        Me.txtLease.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLease.Location = New System.Drawing.Point(127, 5)
        Me.txtLease.MaxLength = 3
        Me.txtLease.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtLease.Name = "txtLease"
        Me.txtLease.Readonly = False
        Me.txtLease.Size = New System.Drawing.Size(45, 20)
        Me.txtLease.TabIndex = 0
        Me.txtLease.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLease.Value = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Term remaining (years)"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(13, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 16)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Loan purpose"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(0, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(131, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Is this your main residence"
        '
        'TabProperty
        '
        Me.TabProperty.BackColor = System.Drawing.Color.Transparent
        Me.TabProperty.Controls.Add(Me.ButtonConveyancing)
        Me.TabProperty.Controls.Add(Me.txtMainReasonForBuying)
        Me.TabProperty.Controls.Add(Me.PanelMoreProp)
        Me.TabProperty.Controls.Add(Me.Label13)
        Me.TabProperty.Controls.Add(Me.lbl40PercentQuestion)
        Me.TabProperty.Controls.Add(Me.Label7)
        Me.TabProperty.Controls.Add(Me.Label1)
        Me.TabProperty.Controls.Add(Me.cboTenure)
        Me.TabProperty.Controls.Add(Me.PanelLease)
        Me.TabProperty.Controls.Add(Me.Label2)
        Me.TabProperty.Controls.Add(Me.pnlPink)
        Me.TabProperty.Controls.Add(Me.optOnlyProp)
        Me.TabProperty.Controls.Add(Me.opt40PercentQuestion)
        Me.TabProperty.Controls.Add(Me.optSharedOwner)
        Me.TabProperty.Controls.Add(Me.OptPropNonStd)
        Me.TabProperty.Controls.Add(Me.MortProperty)
        Me.TabProperty.Location = New System.Drawing.Point(4, 25)
        Me.TabProperty.Margin = New System.Windows.Forms.Padding(0)
        Me.TabProperty.Name = "TabProperty"
        Me.TabProperty.Size = New System.Drawing.Size(699, 622)
        Me.TabProperty.TabIndex = 1
        Me.TabProperty.Text = "Property"
        Me.TabProperty.UseVisualStyleBackColor = True
        '
        'txtMainReasonForBuying
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtMainReasonForBuying, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtMainReasonForBuying, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtMainReasonForBuying, Nothing)
        Me.txtMainReasonForBuying.Location = New System.Drawing.Point(223, 414)
        Me.txtMainReasonForBuying.Name = "txtMainReasonForBuying"
        Me.txtMainReasonForBuying.Size = New System.Drawing.Size(374, 20)
        Me.txtMainReasonForBuying.TabIndex = 9
        '
        'PanelMoreProp
        '
        Me.PanelMoreProp.Controls.Add(Me.LabelOtherMortgages)
        Me.PanelMoreProp.Controls.Add(Me.optClearOthMort)
        Me.PanelMoreProp.Controls.Add(Me.optOthMort)
        Me.PanelMoreProp.Controls.Add(Me.optMainRes)
        Me.PanelMoreProp.Controls.Add(Me.Label10)
        Me.PanelMoreProp.Controls.Add(Me.Label9)
        Me.PanelMoreProp.Controls.Add(Me.Label11)
        Me.PanelMoreProp.Enabled = False
        Me.PanelMoreProp.Location = New System.Drawing.Point(3, 311)
        Me.PanelMoreProp.Name = "PanelMoreProp"
        Me.PanelMoreProp.Size = New System.Drawing.Size(698, 80)
        Me.PanelMoreProp.TabIndex = 6
        Me.PanelMoreProp.Visible = False
        '
        'optClearOthMort
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.optClearOthMort, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optClearOthMort.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderNewMortgage.SetClients(Me.optClearOthMort, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.optClearOthMort, Nothing)
        Me.optClearOthMort.Location = New System.Drawing.Point(269, 56)
        Me.optClearOthMort.Name = "optClearOthMort"
        Me.optClearOthMort.Size = New System.Drawing.Size(91, 16)
        Me.optClearOthMort.TabIndex = 2
        '
        'optOthMort
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.optOthMort, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optOthMort.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderNewMortgage.SetClients(Me.optOthMort, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.optOthMort, Nothing)
        Me.optOthMort.Location = New System.Drawing.Point(269, 32)
        Me.optOthMort.Name = "optOthMort"
        Me.optOthMort.Size = New System.Drawing.Size(91, 16)
        Me.optOthMort.TabIndex = 1
        '
        'optMainRes
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.optMainRes, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optMainRes.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderNewMortgage.SetClients(Me.optMainRes, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.optMainRes, Nothing)
        Me.optMainRes.Location = New System.Drawing.Point(269, 10)
        Me.optMainRes.Name = "optMainRes"
        Me.optMainRes.Size = New System.Drawing.Size(91, 16)
        Me.optMainRes.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(0, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(251, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Do you intend to clear any of these other mortgages"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(0, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(236, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Do you have a mortgage on the other property(s)"
        '
        'lbl40PercentQuestion
        '
        Me.lbl40PercentQuestion.AutoSize = True
        Me.lbl40PercentQuestion.Location = New System.Drawing.Point(3, 394)
        Me.lbl40PercentQuestion.Name = "lbl40PercentQuestion"
        Me.lbl40PercentQuestion.Size = New System.Drawing.Size(381, 13)
        Me.lbl40PercentQuestion.TabIndex = 9
        Me.lbl40PercentQuestion.Text = "Will any member of the immediate family occupy more than 40% of the property?"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 220)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Tenure"
        '
        'pnlPink
        '
        Me.pnlPink.Controls.Add(Me.txtStoreys)
        Me.pnlPink.Controls.Add(Me.txtFlatFloor)
        Me.pnlPink.Controls.Add(Me.txtExpectedIncome)
        Me.pnlPink.Controls.Add(Me.optNewBuild)
        Me.pnlPink.Controls.Add(Me.lblNewBuild)
        Me.pnlPink.Controls.Add(Me.lblMainReasonForBuying)
        Me.pnlPink.Controls.Add(Me.optExLA)
        Me.pnlPink.Controls.Add(Me.Label18)
        Me.pnlPink.Controls.Add(Me.txtBusType)
        Me.pnlPink.Controls.Add(Me.optAboveCP)
        Me.pnlPink.Controls.Add(Me.lblBusType)
        Me.pnlPink.Controls.Add(Me.lblAboveCP)
        Me.pnlPink.Controls.Add(Me.lblStoreys)
        Me.pnlPink.Controls.Add(Me.lblFlatFloor)
        Me.pnlPink.Controls.Add(Me.txtTenant)
        Me.pnlPink.Controls.Add(Me.lblTenant)
        Me.pnlPink.Controls.Add(Me.lblExpectedRent)
        Me.pnlPink.Enabled = False
        Me.pnlPink.Location = New System.Drawing.Point(3, 394)
        Me.pnlPink.Name = "pnlPink"
        Me.pnlPink.Size = New System.Drawing.Size(693, 97)
        Me.pnlPink.TabIndex = 7
        Me.pnlPink.Visible = False
        '
        'txtStoreys
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtStoreys, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtStoreys, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtStoreys, Nothing)
        Me.txtStoreys.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStoreys.Location = New System.Drawing.Point(286, 45)
        Me.txtStoreys.MaxLength = 2
        Me.txtStoreys.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtStoreys.Name = "txtStoreys"
        Me.txtStoreys.Readonly = False
        Me.txtStoreys.Size = New System.Drawing.Size(34, 20)
        Me.txtStoreys.TabIndex = 5
        Me.txtStoreys.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtStoreys.Value = Nothing
        '
        'txtFlatFloor
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtFlatFloor, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtFlatFloor, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtFlatFloor, Nothing)
        Me.txtFlatFloor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFlatFloor.Location = New System.Drawing.Point(104, 45)
        Me.txtFlatFloor.MaxLength = 2
        Me.txtFlatFloor.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtFlatFloor.Name = "txtFlatFloor"
        Me.txtFlatFloor.Readonly = False
        Me.txtFlatFloor.Size = New System.Drawing.Size(35, 20)
        Me.txtFlatFloor.TabIndex = 4
        Me.txtFlatFloor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFlatFloor.Value = Nothing
        '
        'txtExpectedIncome
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtExpectedIncome, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtExpectedIncome, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtExpectedIncome, Nothing)
        Me.txtExpectedIncome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExpectedIncome.Location = New System.Drawing.Point(168, 2)
        Me.txtExpectedIncome.MaxLength = 9
        Me.txtExpectedIncome.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtExpectedIncome.Name = "txtExpectedIncome"
        Me.txtExpectedIncome.Readonly = False
        Me.txtExpectedIncome.Size = New System.Drawing.Size(112, 20)
        Me.txtExpectedIncome.TabIndex = 0
        Me.txtExpectedIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtExpectedIncome.Value = Nothing
        '
        'optNewBuild
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.optNewBuild, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optNewBuild.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderNewMortgage.SetClients(Me.optNewBuild, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.optNewBuild, Nothing)
        Me.optNewBuild.Location = New System.Drawing.Point(297, 69)
        Me.optNewBuild.Name = "optNewBuild"
        Me.optNewBuild.Size = New System.Drawing.Size(98, 16)
        Me.optNewBuild.TabIndex = 7
        '
        'lblNewBuild
        '
        Me.lblNewBuild.AutoSize = True
        Me.lblNewBuild.Location = New System.Drawing.Point(231, 72)
        Me.lblNewBuild.Name = "lblNewBuild"
        Me.lblNewBuild.Size = New System.Drawing.Size(60, 13)
        Me.lblNewBuild.TabIndex = 43
        Me.lblNewBuild.Text = "New build?"
        '
        'lblMainReasonForBuying
        '
        Me.lblMainReasonForBuying.AutoSize = True
        Me.lblMainReasonForBuying.Location = New System.Drawing.Point(5, 27)
        Me.lblMainReasonForBuying.Name = "lblMainReasonForBuying"
        Me.lblMainReasonForBuying.Size = New System.Drawing.Size(214, 13)
        Me.lblMainReasonForBuying.TabIndex = 9
        Me.lblMainReasonForBuying.Text = "Main Reason for buying investment property"
        '
        'optExLA
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.optExLA, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optExLA.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderNewMortgage.SetClients(Me.optExLA, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.optExLA, Nothing)
        Me.optExLA.Location = New System.Drawing.Point(104, 69)
        Me.optExLA.Name = "optExLA"
        Me.optExLA.Size = New System.Drawing.Size(96, 16)
        Me.optExLA.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 72)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 13)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "Ex local authority"
        '
        'txtBusType
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtBusType, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtBusType, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtBusType, Nothing)
        Me.txtBusType.Location = New System.Drawing.Point(520, 25)
        Me.txtBusType.Name = "txtBusType"
        Me.txtBusType.Size = New System.Drawing.Size(144, 20)
        Me.txtBusType.TabIndex = 3
        '
        'optAboveCP
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.optAboveCP, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optAboveCP.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderNewMortgage.SetClients(Me.optAboveCP, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.optAboveCP, Nothing)
        Me.optAboveCP.Location = New System.Drawing.Point(520, 4)
        Me.optAboveCP.Name = "optAboveCP"
        Me.optAboveCP.Size = New System.Drawing.Size(101, 16)
        Me.optAboveCP.TabIndex = 1
        '
        'lblBusType
        '
        Me.lblBusType.AutoSize = True
        Me.lblBusType.Location = New System.Drawing.Point(368, 26)
        Me.lblBusType.Name = "lblBusType"
        Me.lblBusType.Size = New System.Drawing.Size(128, 13)
        Me.lblBusType.TabIndex = 38
        Me.lblBusType.Text = "Type of business or Other"
        '
        'lblAboveCP
        '
        Me.lblAboveCP.AutoSize = True
        Me.lblAboveCP.Location = New System.Drawing.Point(368, 4)
        Me.lblAboveCP.Name = "lblAboveCP"
        Me.lblAboveCP.Size = New System.Drawing.Size(135, 13)
        Me.lblAboveCP.TabIndex = 37
        Me.lblAboveCP.Text = "Above commercial property"
        '
        'lblStoreys
        '
        Me.lblStoreys.AutoSize = True
        Me.lblStoreys.Location = New System.Drawing.Point(168, 49)
        Me.lblStoreys.Name = "lblStoreys"
        Me.lblStoreys.Size = New System.Drawing.Size(112, 13)
        Me.lblStoreys.TabIndex = 35
        Me.lblStoreys.Text = "No. of storeys in block"
        '
        'lblFlatFloor
        '
        Me.lblFlatFloor.AutoSize = True
        Me.lblFlatFloor.Location = New System.Drawing.Point(0, 49)
        Me.lblFlatFloor.Name = "lblFlatFloor"
        Me.lblFlatFloor.Size = New System.Drawing.Size(94, 13)
        Me.lblFlatFloor.TabIndex = 33
        Me.lblFlatFloor.Text = "If Flat - what floor?"
        '
        'txtTenant
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtTenant, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtTenant, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtTenant, Nothing)
        Me.txtTenant.Location = New System.Drawing.Point(168, 25)
        Me.txtTenant.MaxLength = 50
        Me.txtTenant.Name = "txtTenant"
        Me.txtTenant.Size = New System.Drawing.Size(112, 20)
        Me.txtTenant.TabIndex = 2
        '
        'lblTenant
        '
        Me.lblTenant.AutoSize = True
        Me.lblTenant.Location = New System.Drawing.Point(5, 26)
        Me.lblTenant.Name = "lblTenant"
        Me.lblTenant.Size = New System.Drawing.Size(76, 13)
        Me.lblTenant.TabIndex = 30
        Me.lblTenant.Text = "Type of tenant"
        '
        'lblExpectedRent
        '
        Me.lblExpectedRent.AutoSize = True
        Me.lblExpectedRent.Location = New System.Drawing.Point(0, 4)
        Me.lblExpectedRent.Name = "lblExpectedRent"
        Me.lblExpectedRent.Size = New System.Drawing.Size(164, 13)
        Me.lblExpectedRent.TabIndex = 29
        Me.lblExpectedRent.Text = "Expected/received rental income"
        '
        'optOnlyProp
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.optOnlyProp, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optOnlyProp.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderNewMortgage.SetClients(Me.optOnlyProp, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.optOnlyProp, Nothing)
        Me.optOnlyProp.Location = New System.Drawing.Point(272, 295)
        Me.optOnlyProp.Name = "optOnlyProp"
        Me.optOnlyProp.Size = New System.Drawing.Size(98, 16)
        Me.optOnlyProp.TabIndex = 5
        '
        'opt40PercentQuestion
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.opt40PercentQuestion, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.opt40PercentQuestion.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderNewMortgage.SetClients(Me.opt40PercentQuestion, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.opt40PercentQuestion, Nothing)
        Me.opt40PercentQuestion.Location = New System.Drawing.Point(408, 394)
        Me.opt40PercentQuestion.Name = "opt40PercentQuestion"
        Me.opt40PercentQuestion.Size = New System.Drawing.Size(91, 16)
        Me.opt40PercentQuestion.TabIndex = 8
        '
        'optSharedOwner
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.optSharedOwner, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optSharedOwner.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderNewMortgage.SetClients(Me.optSharedOwner, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.optSharedOwner, Nothing)
        Me.optSharedOwner.Location = New System.Drawing.Point(272, 271)
        Me.optSharedOwner.Name = "optSharedOwner"
        Me.optSharedOwner.NotesDescription = ""
        Me.optSharedOwner.NotesRef = ""
        Me.optSharedOwner.SalesInfoUID = Nothing
        Me.optSharedOwner.Size = New System.Drawing.Size(164, 16)
        Me.optSharedOwner.TabIndex = 4
        '
        'OptPropNonStd
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.OptPropNonStd, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.OptPropNonStd.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderNewMortgage.SetClients(Me.OptPropNonStd, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.OptPropNonStd, Nothing)
        Me.OptPropNonStd.Location = New System.Drawing.Point(432, 247)
        Me.OptPropNonStd.Name = "OptPropNonStd"
        Me.OptPropNonStd.NotesDescription = "Property of non-standard construction"
        Me.OptPropNonStd.NotesRef = "PropNonStd"
        Me.OptPropNonStd.SalesInfoUID = Nothing
        Me.OptPropNonStd.Size = New System.Drawing.Size(165, 16)
        Me.OptPropNonStd.TabIndex = 3
        '
        'MortProperty
        '
        Me.MortProperty.Location = New System.Drawing.Point(0, 8)
        Me.MortProperty.Name = "MortProperty"
        Me.MortProperty.Size = New System.Drawing.Size(491, 209)
        Me.MortProperty.TabIndex = 0
        '
        'cboLoanType
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.cboLoanType, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.cboLoanType, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.cboLoanType, Nothing)
        Me.cboLoanType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoanType.ItemHeight = 13
        Me.cboLoanType.Items.AddRange(New Object() {"House Move", "Remortgage", "First Time Buyer", "Buy To Let Purchase", "Buy To Let Remortgage", "Let To Buy", "LifeTime", "Right To Buy", "Further Advance", "2nd Property", "Consolidation"})
        Me.cboLoanType.Location = New System.Drawing.Point(160, 18)
        Me.cboLoanType.Name = "cboLoanType"
        Me.cboLoanType.Size = New System.Drawing.Size(192, 21)
        Me.cboLoanType.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(0, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Right to Buy purchase"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(13, 97)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 16)
        Me.Label21.TabIndex = 70
        Me.Label21.Text = "LTV %"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSecLoanReason
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtSecLoanReason, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtSecLoanReason, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtSecLoanReason, Nothing)
        Me.txtSecLoanReason.Location = New System.Drawing.Point(192, 0)
        Me.txtSecLoanReason.Name = "txtSecLoanReason"
        Me.txtSecLoanReason.Size = New System.Drawing.Size(448, 20)
        Me.txtSecLoanReason.TabIndex = 15
        Me.txtSecLoanReason.Visible = False
        '
        'lblSecLoanReason
        '
        Me.lblSecLoanReason.Location = New System.Drawing.Point(0, 0)
        Me.lblSecLoanReason.Name = "lblSecLoanReason"
        Me.lblSecLoanReason.Size = New System.Drawing.Size(184, 48)
        Me.lblSecLoanReason.TabIndex = 1
        Me.lblSecLoanReason.Text = "Is there a particular reason why you want a secured loan as opposed to a mortgage" & _
            "/remortgage?"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.LabelInterestOnlyAmount)
        Me.TabPage1.Controls.Add(Me.LabelRepaymentMethod)
        Me.TabPage1.Controls.Add(Me.NumberBoxInterestOnlyAmount)
        Me.TabPage1.Controls.Add(Me.ComboBoxRepaymentMethod)
        Me.TabPage1.Controls.Add(Me.numHouseAmount)
        Me.TabPage1.Controls.Add(Me.numLoanAmount)
        Me.TabPage1.Controls.Add(Me.numTerm)
        Me.TabPage1.Controls.Add(Me.txtEquitySavingsAvailable)
        Me.TabPage1.Controls.Add(Me.numDeposit)
        Me.TabPage1.Controls.Add(Me.txtCostOfMoving)
        Me.TabPage1.Controls.Add(Me.btnCostOfMovingAnalysis)
        Me.TabPage1.Controls.Add(Me.lblCostOfMoving)
        Me.TabPage1.Controls.Add(Me.lblEquitySavings)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.LTV)
        Me.TabPage1.Controls.Add(Me.SecuredLoans)
        Me.TabPage1.Controls.Add(Me.pnlSecuredLoan)
        Me.TabPage1.Controls.Add(Me.optAddBorrow)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.pnlAddBorrow)
        Me.TabPage1.Controls.Add(Me.txtDepsitSource)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.PanelValuation)
        Me.TabPage1.Controls.Add(Me.cboLoanType)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.pnlPinkExplanatory)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(699, 622)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Mortgage"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LabelInterestOnlyAmount
        '
        Me.LabelInterestOnlyAmount.AutoSize = True
        Me.LabelInterestOnlyAmount.Location = New System.Drawing.Point(379, 125)
        Me.LabelInterestOnlyAmount.Name = "LabelInterestOnlyAmount"
        Me.LabelInterestOnlyAmount.Size = New System.Drawing.Size(105, 13)
        Me.LabelInterestOnlyAmount.TabIndex = 81
        Me.LabelInterestOnlyAmount.Text = "Interest Only Amount"
        '
        'LabelRepaymentMethod
        '
        Me.LabelRepaymentMethod.AutoSize = True
        Me.LabelRepaymentMethod.Location = New System.Drawing.Point(384, 101)
        Me.LabelRepaymentMethod.Name = "LabelRepaymentMethod"
        Me.LabelRepaymentMethod.Size = New System.Drawing.Size(100, 13)
        Me.LabelRepaymentMethod.TabIndex = 80
        Me.LabelRepaymentMethod.Text = "Repayment Method"
        '
        'NumberBoxInterestOnlyAmount
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.NumberBoxInterestOnlyAmount, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.NumberBoxInterestOnlyAmount, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.NumberBoxInterestOnlyAmount, Nothing)
        Me.NumberBoxInterestOnlyAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NumberBoxInterestOnlyAmount.Location = New System.Drawing.Point(499, 125)
        Me.NumberBoxInterestOnlyAmount.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumberBoxInterestOnlyAmount.Name = "NumberBoxInterestOnlyAmount"
        Me.NumberBoxInterestOnlyAmount.Readonly = False
        Me.NumberBoxInterestOnlyAmount.Size = New System.Drawing.Size(177, 20)
        Me.NumberBoxInterestOnlyAmount.TabIndex = 8
        Me.NumberBoxInterestOnlyAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumberBoxInterestOnlyAmount.Value = Nothing
        '
        'ComboBoxRepaymentMethod
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.ComboBoxRepaymentMethod, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.ComboBoxRepaymentMethod.BackColor = System.Drawing.SystemColors.Window
        Me.mandatoryExtenderNewMortgage.SetClients(Me.ComboBoxRepaymentMethod, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.ComboBoxRepaymentMethod, Nothing)
        Me.ComboBoxRepaymentMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRepaymentMethod.FormattingEnabled = True
        Me.ComboBoxRepaymentMethod.Items.AddRange(New Object() {"", "Repayment", "Interest only", "Interest only + Investment", "Part and Part"})
        Me.ComboBoxRepaymentMethod.Location = New System.Drawing.Point(499, 98)
        Me.ComboBoxRepaymentMethod.Name = "ComboBoxRepaymentMethod"
        Me.ComboBoxRepaymentMethod.Size = New System.Drawing.Size(181, 21)
        Me.ComboBoxRepaymentMethod.TabIndex = 7
        '
        'numHouseAmount
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.numHouseAmount, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.numHouseAmount, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.numHouseAmount, Nothing)
        Me.numHouseAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numHouseAmount.Location = New System.Drawing.Point(160, 45)
        Me.numHouseAmount.MaxLength = 9
        Me.numHouseAmount.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numHouseAmount.Name = "numHouseAmount"
        Me.numHouseAmount.Readonly = False
        Me.numHouseAmount.Size = New System.Drawing.Size(144, 20)
        Me.numHouseAmount.TabIndex = 1
        Me.numHouseAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numHouseAmount.Value = Nothing
        '
        'numLoanAmount
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.numLoanAmount, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.numLoanAmount, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.numLoanAmount, Nothing)
        Me.numLoanAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numLoanAmount.Location = New System.Drawing.Point(160, 70)
        Me.numLoanAmount.MaxLength = 9
        Me.numLoanAmount.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numLoanAmount.Name = "numLoanAmount"
        Me.numLoanAmount.Readonly = False
        Me.numLoanAmount.Size = New System.Drawing.Size(144, 20)
        Me.numLoanAmount.TabIndex = 2
        Me.numLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numLoanAmount.Value = Nothing
        '
        'numTerm
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.numTerm, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.numTerm, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.numTerm, Nothing)
        Me.numTerm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTerm.Location = New System.Drawing.Point(160, 121)
        Me.numTerm.MaxLength = 2
        Me.numTerm.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTerm.Name = "numTerm"
        Me.numTerm.Readonly = False
        Me.numTerm.Size = New System.Drawing.Size(48, 20)
        Me.numTerm.TabIndex = 5
        Me.numTerm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTerm.Value = Nothing
        '
        'txtEquitySavingsAvailable
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtEquitySavingsAvailable, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtEquitySavingsAvailable, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtEquitySavingsAvailable, Nothing)
        Me.txtEquitySavingsAvailable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEquitySavingsAvailable.Location = New System.Drawing.Point(499, 70)
        Me.txtEquitySavingsAvailable.MaxLength = 9
        Me.txtEquitySavingsAvailable.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtEquitySavingsAvailable.Name = "txtEquitySavingsAvailable"
        Me.txtEquitySavingsAvailable.Readonly = False
        Me.txtEquitySavingsAvailable.Size = New System.Drawing.Size(121, 20)
        Me.txtEquitySavingsAvailable.TabIndex = 6
        Me.txtEquitySavingsAvailable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEquitySavingsAvailable.Value = Nothing
        '
        'numDeposit
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.numDeposit, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.numDeposit, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.numDeposit, Nothing)
        Me.numDeposit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numDeposit.Location = New System.Drawing.Point(331, 240)
        Me.numDeposit.MaxLength = 9
        Me.numDeposit.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numDeposit.Name = "numDeposit"
        Me.numDeposit.Readonly = False
        Me.numDeposit.Size = New System.Drawing.Size(122, 20)
        Me.numDeposit.TabIndex = 11
        Me.numDeposit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numDeposit.Value = Nothing
        '
        'txtCostOfMoving
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtCostOfMoving, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtCostOfMoving, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtCostOfMoving, Nothing)
        Me.txtCostOfMoving.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCostOfMoving.Location = New System.Drawing.Point(99, 364)
        Me.txtCostOfMoving.MaxLength = 9
        Me.txtCostOfMoving.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCostOfMoving.Name = "txtCostOfMoving"
        Me.txtCostOfMoving.Readonly = False
        Me.txtCostOfMoving.Size = New System.Drawing.Size(91, 20)
        Me.txtCostOfMoving.TabIndex = 16
        Me.txtCostOfMoving.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCostOfMoving.Value = Nothing
        '
        'btnCostOfMovingAnalysis
        '
        Me.btnCostOfMovingAnalysis.Location = New System.Drawing.Point(19, 335)
        Me.btnCostOfMovingAnalysis.Name = "btnCostOfMovingAnalysis"
        Me.btnCostOfMovingAnalysis.Size = New System.Drawing.Size(146, 23)
        Me.btnCostOfMovingAnalysis.TabIndex = 77
        Me.btnCostOfMovingAnalysis.Text = "Cost of Moving Analysis"
        Me.btnCostOfMovingAnalysis.UseVisualStyleBackColor = True
        '
        'lblCostOfMoving
        '
        Me.lblCostOfMoving.AutoSize = True
        Me.lblCostOfMoving.Location = New System.Drawing.Point(16, 367)
        Me.lblCostOfMoving.Name = "lblCostOfMoving"
        Me.lblCostOfMoving.Size = New System.Drawing.Size(77, 13)
        Me.lblCostOfMoving.TabIndex = 76
        Me.lblCostOfMoving.Text = "Cost of moving"
        '
        'lblEquitySavings
        '
        Me.lblEquitySavings.AutoSize = True
        Me.lblEquitySavings.Location = New System.Drawing.Point(356, 73)
        Me.lblEquitySavings.Name = "lblEquitySavings"
        Me.lblEquitySavings.Size = New System.Drawing.Size(128, 13)
        Me.lblEquitySavings.TabIndex = 72
        Me.lblEquitySavings.Text = "Equity / savings available"
        '
        'LTV
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.LTV, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.LTV, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.LTV, Nothing)
        Me.LTV.Location = New System.Drawing.Point(160, 96)
        Me.LTV.Name = "LTV"
        Me.LTV.ReadOnly = True
        Me.LTV.Size = New System.Drawing.Size(48, 20)
        Me.LTV.TabIndex = 4
        '
        'SecuredLoans
        '
        Me.SecuredLoans.Controls.Add(Me.ButtonSecureLoans)
        Me.SecuredLoans.Location = New System.Drawing.Point(540, 6)
        Me.SecuredLoans.Name = "SecuredLoans"
        Me.SecuredLoans.Size = New System.Drawing.Size(151, 55)
        Me.SecuredLoans.TabIndex = 69
        Me.SecuredLoans.TabStop = False
        Me.SecuredLoans.Text = "Secured Loans"
        Me.SecuredLoans.Visible = False
        '
        'ButtonSecureLoans
        '
        Me.ButtonSecureLoans.Location = New System.Drawing.Point(27, 19)
        Me.ButtonSecureLoans.Name = "ButtonSecureLoans"
        Me.ButtonSecureLoans.Size = New System.Drawing.Size(91, 23)
        Me.ButtonSecureLoans.TabIndex = 15
        Me.ButtonSecureLoans.Text = "Secured Loans"
        Me.ButtonSecureLoans.UseVisualStyleBackColor = True
        '
        'pnlSecuredLoan
        '
        Me.pnlSecuredLoan.Controls.Add(Me.txtSecLoanReason)
        Me.pnlSecuredLoan.Controls.Add(Me.lblSecLoanReason)
        Me.pnlSecuredLoan.Enabled = False
        Me.pnlSecuredLoan.Location = New System.Drawing.Point(16, 318)
        Me.pnlSecuredLoan.Name = "pnlSecuredLoan"
        Me.pnlSecuredLoan.Size = New System.Drawing.Size(664, 48)
        Me.pnlSecuredLoan.TabIndex = 14
        Me.pnlSecuredLoan.Visible = False
        '
        'optAddBorrow
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.optAddBorrow, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optAddBorrow.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderNewMortgage.SetClients(Me.optAddBorrow, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.optAddBorrow, Nothing)
        Me.optAddBorrow.Location = New System.Drawing.Point(408, 154)
        Me.optAddBorrow.Name = "optAddBorrow"
        Me.optAddBorrow.Size = New System.Drawing.Size(96, 16)
        Me.optAddBorrow.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(16, 154)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(361, 13)
        Me.Label20.TabIndex = 65
        Me.Label20.Text = "Are you borrowing an additional amount, e.g home improvements, fees etc?"
        '
        'pnlAddBorrow
        '
        Me.pnlAddBorrow.Controls.Add(Me.txtAddAmount)
        Me.pnlAddBorrow.Controls.Add(Me.lblAddReason)
        Me.pnlAddBorrow.Controls.Add(Me.txtAddReason)
        Me.pnlAddBorrow.Controls.Add(Me.lblAddAmount)
        Me.pnlAddBorrow.Controls.Add(Me.Label19)
        Me.pnlAddBorrow.Enabled = False
        Me.pnlAddBorrow.Location = New System.Drawing.Point(0, 176)
        Me.pnlAddBorrow.Name = "pnlAddBorrow"
        Me.pnlAddBorrow.Size = New System.Drawing.Size(528, 56)
        Me.pnlAddBorrow.TabIndex = 10
        Me.pnlAddBorrow.Visible = False
        '
        'txtAddAmount
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtAddAmount, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtAddAmount, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtAddAmount, Nothing)
        Me.txtAddAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddAmount.Location = New System.Drawing.Point(320, 8)
        Me.txtAddAmount.MaxLength = 9
        Me.txtAddAmount.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAddAmount.Name = "txtAddAmount"
        Me.txtAddAmount.Readonly = False
        Me.txtAddAmount.Size = New System.Drawing.Size(184, 20)
        Me.txtAddAmount.TabIndex = 10
        Me.txtAddAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAddAmount.Value = Nothing
        '
        'lblAddReason
        '
        Me.lblAddReason.Location = New System.Drawing.Point(256, 35)
        Me.lblAddReason.Name = "lblAddReason"
        Me.lblAddReason.Size = New System.Drawing.Size(56, 16)
        Me.lblAddReason.TabIndex = 4
        Me.lblAddReason.Text = "Reason"
        '
        'txtAddReason
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtAddReason, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtAddReason, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtAddReason, Nothing)
        Me.txtAddReason.Location = New System.Drawing.Point(320, 32)
        Me.txtAddReason.MaxLength = 50
        Me.txtAddReason.Name = "txtAddReason"
        Me.txtAddReason.Size = New System.Drawing.Size(184, 20)
        Me.txtAddReason.TabIndex = 11
        '
        'lblAddAmount
        '
        Me.lblAddAmount.Location = New System.Drawing.Point(256, 11)
        Me.lblAddAmount.Name = "lblAddAmount"
        Me.lblAddAmount.Size = New System.Drawing.Size(56, 16)
        Me.lblAddAmount.TabIndex = 2
        Me.lblAddAmount.Text = "Amount £"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(16, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(224, 32)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "If borrowing additional amount, how much do you require and for what purpose?"
        '
        'txtDepsitSource
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtDepsitSource, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtDepsitSource, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtDepsitSource, Nothing)
        Me.txtDepsitSource.Location = New System.Drawing.Point(160, 264)
        Me.txtDepsitSource.MaxLength = 100
        Me.txtDepsitSource.Name = "txtDepsitSource"
        Me.txtDepsitSource.Size = New System.Drawing.Size(344, 20)
        Me.txtDepsitSource.TabIndex = 12
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 267)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(127, 13)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "Source of funds available"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(16, 243)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(309, 13)
        Me.Label17.TabIndex = 52
        Me.Label17.Text = "Funds available to complete this transaction (deposit, fees etc) £"
        '
        'PanelValuation
        '
        Me.PanelValuation.Controls.Add(Me.txtValuation)
        Me.PanelValuation.Controls.Add(Me.Label14)
        Me.PanelValuation.Controls.Add(Me.Label15)
        Me.PanelValuation.Enabled = False
        Me.PanelValuation.Location = New System.Drawing.Point(16, 288)
        Me.PanelValuation.Name = "PanelValuation"
        Me.PanelValuation.Size = New System.Drawing.Size(560, 24)
        Me.PanelValuation.TabIndex = 13
        Me.PanelValuation.Visible = False
        '
        'txtValuation
        '
        Me.mandatoryExtenderNewMortgage.SetAlertStyle(Me.txtValuation, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderNewMortgage.SetClients(Me.txtValuation, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderNewMortgage.SetContainer(Me.txtValuation, Nothing)
        Me.txtValuation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValuation.Location = New System.Drawing.Point(230, 2)
        Me.txtValuation.MaxLength = 9
        Me.txtValuation.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValuation.Name = "txtValuation"
        Me.txtValuation.Readonly = False
        Me.txtValuation.Size = New System.Drawing.Size(122, 20)
        Me.txtValuation.TabIndex = 14
        Me.txtValuation.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValuation.Value = Nothing
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(144, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 16)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Est Valuation £"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Valuation/Price £"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 123)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Term (years)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlPinkExplanatory
        '
        Me.pnlPinkExplanatory.Controls.Add(Me.lblPinkExplanatory9)
        Me.pnlPinkExplanatory.Controls.Add(Me.lblPinkExplanatory8)
        Me.pnlPinkExplanatory.Controls.Add(Me.lblPinkExplanatory7)
        Me.pnlPinkExplanatory.Controls.Add(Me.lblPinkExplanatory6)
        Me.pnlPinkExplanatory.Controls.Add(Me.lblPinkExplanatory5)
        Me.pnlPinkExplanatory.Controls.Add(Me.lblPinkExplanatory4)
        Me.pnlPinkExplanatory.Controls.Add(Me.lblPinkExplanatory3)
        Me.pnlPinkExplanatory.Controls.Add(Me.lblPinkExplanatory2)
        Me.pnlPinkExplanatory.Controls.Add(Me.lblPinkExplanatory)
        Me.pnlPinkExplanatory.Location = New System.Drawing.Point(8, 384)
        Me.pnlPinkExplanatory.Name = "pnlPinkExplanatory"
        Me.pnlPinkExplanatory.Size = New System.Drawing.Size(683, 232)
        Me.pnlPinkExplanatory.TabIndex = 64
        Me.pnlPinkExplanatory.Visible = False
        '
        'lblPinkExplanatory9
        '
        Me.lblPinkExplanatory9.AutoSize = True
        Me.lblPinkExplanatory9.Location = New System.Drawing.Point(8, 208)
        Me.lblPinkExplanatory9.Name = "lblPinkExplanatory9"
        Me.lblPinkExplanatory9.Size = New System.Drawing.Size(379, 13)
        Me.lblPinkExplanatory9.TabIndex = 72
        Me.lblPinkExplanatory9.Text = "I have explained the potential consequences of early repayment of a mortgage."
        '
        'lblPinkExplanatory8
        '
        Me.lblPinkExplanatory8.Location = New System.Drawing.Point(8, 176)
        Me.lblPinkExplanatory8.Name = "lblPinkExplanatory8"
        Me.lblPinkExplanatory8.Size = New System.Drawing.Size(648, 32)
        Me.lblPinkExplanatory8.TabIndex = 71
        Me.lblPinkExplanatory8.Text = "I have explained higher lending charges, the cost, implications and personal liab" & _
            "ilities, even if the lender funds this charge on behalf of the client."
        '
        'lblPinkExplanatory7
        '
        Me.lblPinkExplanatory7.AutoSize = True
        Me.lblPinkExplanatory7.Location = New System.Drawing.Point(8, 152)
        Me.lblPinkExplanatory7.Name = "lblPinkExplanatory7"
        Me.lblPinkExplanatory7.Size = New System.Drawing.Size(626, 13)
        Me.lblPinkExplanatory7.TabIndex = 70
        Me.lblPinkExplanatory7.Text = "I have explained the different types of mortgage products, e.g. variable, cashbac" & _
            "k, discount, tracker, fixed, capped, flexible, LIBOR."
        '
        'lblPinkExplanatory6
        '
        Me.lblPinkExplanatory6.AutoSize = True
        Me.lblPinkExplanatory6.Location = New System.Drawing.Point(8, 128)
        Me.lblPinkExplanatory6.Name = "lblPinkExplanatory6"
        Me.lblPinkExplanatory6.Size = New System.Drawing.Size(254, 13)
        Me.lblPinkExplanatory6.TabIndex = 69
        Me.lblPinkExplanatory6.Text = "I have explained the different methods of repayment."
        '
        'lblPinkExplanatory5
        '
        Me.lblPinkExplanatory5.AutoSize = True
        Me.lblPinkExplanatory5.Location = New System.Drawing.Point(8, 104)
        Me.lblPinkExplanatory5.Name = "lblPinkExplanatory5"
        Me.lblPinkExplanatory5.Size = New System.Drawing.Size(452, 13)
        Me.lblPinkExplanatory5.TabIndex = 68
        Me.lblPinkExplanatory5.Text = "I have explained where applicable, joint and several liability for the whole of t" & _
            "he mortgage debt."
        '
        'lblPinkExplanatory4
        '
        Me.lblPinkExplanatory4.AutoSize = True
        Me.lblPinkExplanatory4.Location = New System.Drawing.Point(8, 80)
        Me.lblPinkExplanatory4.Name = "lblPinkExplanatory4"
        Me.lblPinkExplanatory4.Size = New System.Drawing.Size(644, 13)
        Me.lblPinkExplanatory4.TabIndex = 67
        Me.lblPinkExplanatory4.Text = "I have explained that certain insurances may be a condition of the mortgage and p" & _
            "ossible charges if the client arranges their own policy."
        '
        'lblPinkExplanatory3
        '
        Me.lblPinkExplanatory3.AutoSize = True
        Me.lblPinkExplanatory3.Location = New System.Drawing.Point(8, 56)
        Me.lblPinkExplanatory3.Name = "lblPinkExplanatory3"
        Me.lblPinkExplanatory3.Size = New System.Drawing.Size(660, 13)
        Me.lblPinkExplanatory3.TabIndex = 66
        Me.lblPinkExplanatory3.Text = "I have explained, for new build, that a further valuation, at an additional cost," & _
            " maybe required when the property has been fully constructed."
        '
        'lblPinkExplanatory2
        '
        Me.lblPinkExplanatory2.AutoSize = True
        Me.lblPinkExplanatory2.Location = New System.Drawing.Point(8, 32)
        Me.lblPinkExplanatory2.Name = "lblPinkExplanatory2"
        Me.lblPinkExplanatory2.Size = New System.Drawing.Size(352, 13)
        Me.lblPinkExplanatory2.TabIndex = 65
        Me.lblPinkExplanatory2.Text = "I have explained the different valuations and the implications to the client."
        '
        'lblPinkExplanatory
        '
        Me.lblPinkExplanatory.AutoSize = True
        Me.lblPinkExplanatory.Location = New System.Drawing.Point(8, 8)
        Me.lblPinkExplanatory.Name = "lblPinkExplanatory"
        Me.lblPinkExplanatory.Size = New System.Drawing.Size(520, 13)
        Me.lblPinkExplanatory.TabIndex = 64
        Me.lblPinkExplanatory.Text = "I have explained the potential costs associated with the mortgage and the consequ" & _
            "ences of adding any fees."
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabProperty)
        Me.TabControl1.ItemSize = New System.Drawing.Size(57, 21)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(707, 651)
        Me.TabControl1.TabIndex = 0
        '
        'ButtonConveyancing
        '
        Me.ButtonConveyancing.Location = New System.Drawing.Point(596, 8)
        Me.ButtonConveyancing.Name = "ButtonConveyancing"
        Me.ButtonConveyancing.Size = New System.Drawing.Size(89, 23)
        Me.ButtonConveyancing.TabIndex = 18
        Me.ButtonConveyancing.Text = "Conveyancing"
        Me.ButtonConveyancing.UseVisualStyleBackColor = True
        '
        'NewMortgage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TabControl1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "NewMortgage"
        Me.Size = New System.Drawing.Size(714, 712)
        Me.PanelLease.ResumeLayout(False)
        Me.PanelLease.PerformLayout()
        Me.TabProperty.ResumeLayout(False)
        Me.TabProperty.PerformLayout()
        Me.PanelMoreProp.ResumeLayout(False)
        Me.PanelMoreProp.PerformLayout()
        Me.pnlPink.ResumeLayout(False)
        Me.pnlPink.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.SecuredLoans.ResumeLayout(False)
        Me.pnlSecuredLoan.ResumeLayout(False)
        Me.pnlSecuredLoan.PerformLayout()
        Me.pnlAddBorrow.ResumeLayout(False)
        Me.pnlAddBorrow.PerformLayout()
        Me.PanelValuation.ResumeLayout(False)
        Me.PanelValuation.PerformLayout()
        Me.pnlPinkExplanatory.ResumeLayout(False)
        Me.pnlPinkExplanatory.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
