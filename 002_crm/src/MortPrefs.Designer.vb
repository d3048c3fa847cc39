<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MortPrefs
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MortPrefs))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PanelIncomeChange = New System.Windows.Forms.Panel()
        Me.txtIncomeChange = New System.Windows.Forms.TextBox()
        Me.txtExpenditureChange = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblIncomeChange = New System.Windows.Forms.Label()
        Me.optExpenditureChange = New crm.OptionYesNo()
        Me.optIncomeChange = New crm.OptionYesNo()
        Me.lblExpenditureChange = New System.Windows.Forms.Label()
        Me.MortgagePreferencesRateTypes = New crm.MortgagePreferencesRateTypes()
        Me.lblExplanatory2 = New System.Windows.Forms.Label()
        Me.lblExplanatory = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnIOmortQuest = New System.Windows.Forms.Button()
        Me.lblExplanatory3 = New System.Windows.Forms.Label()
        Me.AttidudeToRisk = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.numRepay = New crm.NumberBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.numIO = New crm.NumberBox()
        Me.lblINONLY = New System.Windows.Forms.Label()
        Me.optInvestment = New crm.OptionYesNo()
        Me.txtMove = New System.Windows.Forms.TextBox()
        Me.lblMove = New System.Windows.Forms.Label()
        Me.txtRateMove = New System.Windows.Forms.TextBox()
        Me.lblRateMove = New System.Windows.Forms.Label()
        Me.txtPayOffMortgage = New System.Windows.Forms.TextBox()
        Me.lblPayOffMortgage = New System.Windows.Forms.Label()
        Me.LabelFutureRateMove = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LifeCover = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.chkNoCobaltReview = New System.Windows.Forms.CheckBox()
        Me.chkUseCobaltAdvisor = New System.Windows.Forms.CheckBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.optRateMove = New crm.OptionYesNo()
        Me.optMove = New crm.OptionYesNo()
        Me.optPayOffMortgage = New crm.OptionYesNo()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.App2Cautious = New System.Windows.Forms.RadioButton()
        Me.App2Balanced = New System.Windows.Forms.RadioButton()
        Me.App2Adventurious = New System.Windows.Forms.RadioButton()
        Me.App2AdventuriousInterestOnly = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.App1Cautious = New System.Windows.Forms.RadioButton()
        Me.App1Balanced = New System.Windows.Forms.RadioButton()
        Me.App1Adventurious = New System.Windows.Forms.RadioButton()
        Me.App1AdventuriousInterestOnly = New System.Windows.Forms.RadioButton()
        Me.TabLanvalorAttitude = New System.Windows.Forms.TabPage()
        Me.GroupBoxAttitude = New System.Windows.Forms.GroupBox()
        Me.lblRepayingYourMortgageText = New System.Windows.Forms.Label()
        Me.NumTotal3 = New crm.NumberBox()
        Me.NumTotal1 = New crm.NumberBox()
        Me.NumTotal2 = New crm.NumberBox()
        Me.NumTotal4 = New crm.NumberBox()
        Me.numIOPart = New crm.NumberBox()
        Me.NumRepayPart = New crm.NumberBox()
        Me.numRepaymentLoan = New crm.NumberBox()
        Me.lblRepayingYourMortgage = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbRiskAll = New System.Windows.Forms.RadioButton()
        Me.rbRiskPart = New System.Windows.Forms.RadioButton()
        Me.rbRiskGuaranteed = New System.Windows.Forms.RadioButton()
        Me.btnRepayMortgage = New System.Windows.Forms.Button()
        Me.mandatoryExtenderPreferences = New crm.MandatoryExtender(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanelIncomeChange.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.AttidudeToRisk.SuspendLayout()
        Me.LifeCover.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabLanvalorAttitude.SuspendLayout()
        Me.GroupBoxAttitude.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabLanvalorAttitude)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(780, 550)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PanelIncomeChange)
        Me.TabPage1.Controls.Add(Me.MortgagePreferencesRateTypes)
        Me.TabPage1.Controls.Add(Me.lblExplanatory2)
        Me.TabPage1.Controls.Add(Me.lblExplanatory)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(772, 524)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "1 of 2"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PanelIncomeChange
        '
        Me.PanelIncomeChange.Controls.Add(Me.txtIncomeChange)
        Me.PanelIncomeChange.Controls.Add(Me.txtExpenditureChange)
        Me.PanelIncomeChange.Controls.Add(Me.Label13)
        Me.PanelIncomeChange.Controls.Add(Me.Label12)
        Me.PanelIncomeChange.Controls.Add(Me.Label14)
        Me.PanelIncomeChange.Controls.Add(Me.lblIncomeChange)
        Me.PanelIncomeChange.Controls.Add(Me.optExpenditureChange)
        Me.PanelIncomeChange.Controls.Add(Me.optIncomeChange)
        Me.PanelIncomeChange.Controls.Add(Me.lblExpenditureChange)
        Me.PanelIncomeChange.Location = New System.Drawing.Point(4, 330)
        Me.PanelIncomeChange.Name = "PanelIncomeChange"
        Me.PanelIncomeChange.Size = New System.Drawing.Size(765, 133)
        Me.PanelIncomeChange.TabIndex = 1
        '
        'txtIncomeChange
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.txtIncomeChange, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderPreferences.SetClients(Me.txtIncomeChange, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.txtIncomeChange, Nothing)
        Me.txtIncomeChange.Location = New System.Drawing.Point(211, 50)
        Me.txtIncomeChange.MaxLength = 100
        Me.txtIncomeChange.Name = "txtIncomeChange"
        Me.txtIncomeChange.Size = New System.Drawing.Size(432, 20)
        Me.txtIncomeChange.TabIndex = 1
        Me.txtIncomeChange.Visible = False
        '
        'txtExpenditureChange
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.txtExpenditureChange, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderPreferences.SetClients(Me.txtExpenditureChange, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.txtExpenditureChange, Nothing)
        Me.txtExpenditureChange.Location = New System.Drawing.Point(211, 106)
        Me.txtExpenditureChange.MaxLength = 100
        Me.txtExpenditureChange.Name = "txtExpenditureChange"
        Me.txtExpenditureChange.Size = New System.Drawing.Size(432, 20)
        Me.txtExpenditureChange.TabIndex = 3
        Me.txtExpenditureChange.Visible = False
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(3, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 16)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Income"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(3, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(528, 16)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Might your income or expenditure change significantly within the foreseeable future?  (3 to 7 years)"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(3, 82)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 16)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Expenditure"
        '
        'lblIncomeChange
        '
        Me.lblIncomeChange.Location = New System.Drawing.Point(67, 50)
        Me.lblIncomeChange.Name = "lblIncomeChange"
        Me.lblIncomeChange.Size = New System.Drawing.Size(152, 16)
        Me.lblIncomeChange.TabIndex = 37
        Me.lblIncomeChange.Text = "Timescale/Amount/Reason"
        Me.lblIncomeChange.Visible = False
        '
        'optExpenditureChange
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.optExpenditureChange, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.optExpenditureChange.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderPreferences.SetClients(Me.optExpenditureChange, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.mandatoryExtenderPreferences.SetContainer(Me.optExpenditureChange, Me.PanelIncomeChange)
        Me.optExpenditureChange.Location = New System.Drawing.Point(75, 82)
        Me.mandatoryExtenderPreferences.SetMandatory(Me.optExpenditureChange, True)
        Me.optExpenditureChange.Name = "optExpenditureChange"
        Me.optExpenditureChange.Size = New System.Drawing.Size(96, 16)
        Me.optExpenditureChange.TabIndex = 2
        '
        'optIncomeChange
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.optIncomeChange, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.optIncomeChange.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderPreferences.SetClients(Me.optIncomeChange, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.mandatoryExtenderPreferences.SetContainer(Me.optIncomeChange, Me.PanelIncomeChange)
        Me.optIncomeChange.Location = New System.Drawing.Point(75, 26)
        Me.mandatoryExtenderPreferences.SetMandatory(Me.optIncomeChange, True)
        Me.optIncomeChange.Name = "optIncomeChange"
        Me.optIncomeChange.Size = New System.Drawing.Size(96, 16)
        Me.optIncomeChange.TabIndex = 0
        '
        'lblExpenditureChange
        '
        Me.lblExpenditureChange.Location = New System.Drawing.Point(67, 106)
        Me.lblExpenditureChange.Name = "lblExpenditureChange"
        Me.lblExpenditureChange.Size = New System.Drawing.Size(152, 16)
        Me.lblExpenditureChange.TabIndex = 39
        Me.lblExpenditureChange.Text = "Timescale/Amount/Reason"
        Me.lblExpenditureChange.Visible = False
        '
        'MortgagePreferencesRateTypes
        '
        Me.MortgagePreferencesRateTypes.ERCoptions = ""
        Me.MortgagePreferencesRateTypes.InitailBenefitPeriod = ""
        Me.MortgagePreferencesRateTypes.Location = New System.Drawing.Point(3, 3)
        Me.MortgagePreferencesRateTypes.Name = "MortgagePreferencesRateTypes"
        Me.MortgagePreferencesRateTypes.Size = New System.Drawing.Size(766, 324)
        Me.MortgagePreferencesRateTypes.TabIndex = 0
        '
        'lblExplanatory2
        '
        Me.lblExplanatory2.Location = New System.Drawing.Point(8, 498)
        Me.lblExplanatory2.Name = "lblExplanatory2"
        Me.lblExplanatory2.Size = New System.Drawing.Size(448, 16)
        Me.lblExplanatory2.TabIndex = 63
        Me.lblExplanatory2.Text = "I have explained the potential consequences of early repayment of a mortgage."
        Me.lblExplanatory2.Visible = False
        '
        'lblExplanatory
        '
        Me.lblExplanatory.Location = New System.Drawing.Point(8, 466)
        Me.lblExplanatory.Name = "lblExplanatory"
        Me.lblExplanatory.Size = New System.Drawing.Size(664, 32)
        Me.lblExplanatory.TabIndex = 62
        Me.lblExplanatory.Text = "I have explained higher lending charges, the cost, implications and personal liabilities, even if the lender funds this charge on behalf of the client."
        Me.lblExplanatory.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnIOmortQuest)
        Me.TabPage2.Controls.Add(Me.lblExplanatory3)
        Me.TabPage2.Controls.Add(Me.txtMove)
        Me.TabPage2.Controls.Add(Me.lblMove)
        Me.TabPage2.Controls.Add(Me.txtRateMove)
        Me.TabPage2.Controls.Add(Me.lblRateMove)
        Me.TabPage2.Controls.Add(Me.txtPayOffMortgage)
        Me.TabPage2.Controls.Add(Me.lblPayOffMortgage)
        Me.TabPage2.Controls.Add(Me.LabelFutureRateMove)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.LifeCover)
        Me.TabPage2.Controls.Add(Me.optRateMove)
        Me.TabPage2.Controls.Add(Me.optMove)
        Me.TabPage2.Controls.Add(Me.optPayOffMortgage)
        Me.TabPage2.Controls.Add(Me.AttidudeToRisk)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(772, 524)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "2 of 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnIOmortQuest
        '
        Me.btnIOmortQuest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnIOmortQuest.Location = New System.Drawing.Point(487, 436)
        Me.btnIOmortQuest.Name = "btnIOmortQuest"
        Me.btnIOmortQuest.Size = New System.Drawing.Size(218, 23)
        Me.btnIOmortQuest.TabIndex = 8
        Me.btnIOmortQuest.Text = "Interest Only Mortgage Questionnaire"
        Me.btnIOmortQuest.UseVisualStyleBackColor = True
        Me.btnIOmortQuest.Visible = False
        '
        'lblExplanatory3
        '
        Me.lblExplanatory3.Location = New System.Drawing.Point(8, 419)
        Me.lblExplanatory3.Name = "lblExplanatory3"
        Me.lblExplanatory3.Size = New System.Drawing.Size(664, 24)
        Me.lblExplanatory3.TabIndex = 59
        Me.lblExplanatory3.Text = "I have explained the different types of mortgage products e.g. variable, cashback, discount, tracker, fixed, capped, flexible, LIBOR."
        Me.lblExplanatory3.Visible = False
        '
        'AttidudeToRisk
        '
        Me.AttidudeToRisk.Controls.Add(Me.Label18)
        Me.AttidudeToRisk.Controls.Add(Me.Label19)
        Me.AttidudeToRisk.Controls.Add(Me.Label22)
        Me.AttidudeToRisk.Controls.Add(Me.Label20)
        Me.AttidudeToRisk.Controls.Add(Me.numRepay)
        Me.AttidudeToRisk.Controls.Add(Me.Label21)
        Me.AttidudeToRisk.Controls.Add(Me.numIO)
        Me.AttidudeToRisk.Controls.Add(Me.lblINONLY)
        Me.AttidudeToRisk.Controls.Add(Me.optInvestment)
        Me.AttidudeToRisk.Location = New System.Drawing.Point(11, 219)
        Me.AttidudeToRisk.Name = "AttidudeToRisk"
        Me.AttidudeToRisk.Size = New System.Drawing.Size(694, 186)
        Me.AttidudeToRisk.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(1, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 16)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "Attitude to risk"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(21, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(480, 40)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "You prefer to accumulate savings to repay your mortgage when it is due. You understand there is a risk that your savings may not be sufficient to do so."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(592, 67)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(15, 13)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "%"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(21, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(480, 64)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = resources.GetString("Label20.Text")
        '
        'numRepay
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.numRepay, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.mandatoryExtenderPreferences.SetClients(Me.numRepay, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Generic})
        Me.mandatoryExtenderPreferences.SetContainer(Me.numRepay, Me.AttidudeToRisk)
        Me.numRepay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numRepay.Location = New System.Drawing.Point(517, 64)
        Me.mandatoryExtenderPreferences.SetMandatory(Me.numRepay, True)
        Me.numRepay.MaxLength = 3
        Me.numRepay.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numRepay.Name = "numRepay"
        Me.numRepay.Readonly = False
        Me.numRepay.Size = New System.Drawing.Size(56, 20)
        Me.numRepay.TabIndex = 1
        Me.numRepay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numRepay.Value = Nothing
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(21, 136)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(480, 40)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "You are not concerned with making regular monthly contributions towards repaying the capital element of the mortgage. You will make your own arrangements to clear the debt."
        '
        'numIO
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.numIO, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.mandatoryExtenderPreferences.SetClients(Me.numIO, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Generic})
        Me.mandatoryExtenderPreferences.SetContainer(Me.numIO, Me.lblINONLY)
        Me.numIO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIO.Location = New System.Drawing.Point(517, 16)
        Me.mandatoryExtenderPreferences.SetMandatory(Me.numIO, True)
        Me.numIO.MaxLength = 3
        Me.numIO.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIO.Name = "numIO"
        Me.numIO.Readonly = False
        Me.numIO.Size = New System.Drawing.Size(56, 20)
        Me.numIO.TabIndex = 0
        Me.numIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIO.Value = Nothing
        '
        'lblINONLY
        '
        Me.lblINONLY.AutoSize = True
        Me.lblINONLY.Location = New System.Drawing.Point(592, 19)
        Me.lblINONLY.Name = "lblINONLY"
        Me.lblINONLY.Size = New System.Drawing.Size(15, 13)
        Me.lblINONLY.TabIndex = 44
        Me.lblINONLY.Text = "%"
        '
        'optInvestment
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.optInvestment, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.optInvestment.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderPreferences.SetClients(Me.optInvestment, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Generic})
        Me.mandatoryExtenderPreferences.SetContainer(Me.optInvestment, Me.AttidudeToRisk)
        Me.optInvestment.Location = New System.Drawing.Point(509, 134)
        Me.mandatoryExtenderPreferences.SetMandatory(Me.optInvestment, True)
        Me.optInvestment.Name = "optInvestment"
        Me.optInvestment.Size = New System.Drawing.Size(112, 18)
        Me.optInvestment.TabIndex = 2
        '
        'txtMove
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.txtMove, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderPreferences.SetClients(Me.txtMove, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.txtMove, Nothing)
        Me.txtMove.Location = New System.Drawing.Point(216, 104)
        Me.txtMove.MaxLength = 100
        Me.txtMove.Name = "txtMove"
        Me.txtMove.Size = New System.Drawing.Size(432, 20)
        Me.txtMove.TabIndex = 3
        Me.txtMove.Visible = False
        '
        'lblMove
        '
        Me.lblMove.Location = New System.Drawing.Point(24, 104)
        Me.lblMove.Name = "lblMove"
        Me.lblMove.Size = New System.Drawing.Size(216, 16)
        Me.lblMove.TabIndex = 36
        Me.lblMove.Text = "Timescale/Type of new home/Reason"
        Me.lblMove.Visible = False
        '
        'txtRateMove
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.txtRateMove, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderPreferences.SetClients(Me.txtRateMove, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.txtRateMove, Nothing)
        Me.txtRateMove.Location = New System.Drawing.Point(216, 166)
        Me.txtRateMove.MaxLength = 100
        Me.txtRateMove.Name = "txtRateMove"
        Me.txtRateMove.Size = New System.Drawing.Size(432, 20)
        Me.txtRateMove.TabIndex = 5
        Me.txtRateMove.Visible = False
        '
        'lblRateMove
        '
        Me.lblRateMove.Location = New System.Drawing.Point(168, 166)
        Me.lblRateMove.Name = "lblRateMove"
        Me.lblRateMove.Size = New System.Drawing.Size(48, 16)
        Me.lblRateMove.TabIndex = 34
        Me.lblRateMove.Text = "Reason"
        Me.lblRateMove.Visible = False
        '
        'txtPayOffMortgage
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.txtPayOffMortgage, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderPreferences.SetClients(Me.txtPayOffMortgage, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.txtPayOffMortgage, Nothing)
        Me.txtPayOffMortgage.Location = New System.Drawing.Point(216, 48)
        Me.txtPayOffMortgage.MaxLength = 100
        Me.txtPayOffMortgage.Name = "txtPayOffMortgage"
        Me.txtPayOffMortgage.Size = New System.Drawing.Size(432, 20)
        Me.txtPayOffMortgage.TabIndex = 1
        Me.txtPayOffMortgage.Visible = False
        '
        'lblPayOffMortgage
        '
        Me.lblPayOffMortgage.Location = New System.Drawing.Point(72, 48)
        Me.lblPayOffMortgage.Name = "lblPayOffMortgage"
        Me.lblPayOffMortgage.Size = New System.Drawing.Size(152, 16)
        Me.lblPayOffMortgage.TabIndex = 32
        Me.lblPayOffMortgage.Text = "Timescale/Amount/Reason"
        Me.lblPayOffMortgage.Visible = False
        '
        'LabelFutureRateMove
        '
        Me.LabelFutureRateMove.Location = New System.Drawing.Point(8, 144)
        Me.LabelFutureRateMove.Name = "LabelFutureRateMove"
        Me.LabelFutureRateMove.Size = New System.Drawing.Size(512, 16)
        Me.LabelFutureRateMove.TabIndex = 26
        Me.LabelFutureRateMove.Text = "Are you concerned about the possibility of future interest rate movements?"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(387, 16)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "Are you likely to move or sell within the term?"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(512, 16)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Do you have any plans to pay off some or all of the mortgage within the term?"
        '
        'LifeCover
        '
        Me.LifeCover.Controls.Add(Me.Label37)
        Me.LifeCover.Controls.Add(Me.Label36)
        Me.LifeCover.Controls.Add(Me.chkNoCobaltReview)
        Me.LifeCover.Controls.Add(Me.chkUseCobaltAdvisor)
        Me.LifeCover.Controls.Add(Me.Label43)
        Me.LifeCover.Controls.Add(Me.Label42)
        Me.LifeCover.Controls.Add(Me.Label41)
        Me.LifeCover.Controls.Add(Me.Label39)
        Me.LifeCover.Controls.Add(Me.Label35)
        Me.LifeCover.Location = New System.Drawing.Point(11, 221)
        Me.LifeCover.Name = "LifeCover"
        Me.LifeCover.Size = New System.Drawing.Size(643, 252)
        Me.LifeCover.TabIndex = 7
        Me.LifeCover.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(21, 41)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(440, 13)
        Me.Label37.TabIndex = 15
        Me.Label37.Text = "existing protection arrangements as Harbourline Group is committed to ensure that any products held are"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(21, 62)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(89, 13)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "the most suitable."
        '
        'chkNoCobaltReview
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.chkNoCobaltReview, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.chkNoCobaltReview.AutoSize = True
        Me.mandatoryExtenderPreferences.SetClients(Me.chkNoCobaltReview, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.chkNoCobaltReview, Nothing)
        Me.chkNoCobaltReview.Location = New System.Drawing.Point(190, 132)
        Me.chkNoCobaltReview.Name = "chkNoCobaltReview"
        Me.chkNoCobaltReview.Size = New System.Drawing.Size(15, 14)
        Me.chkNoCobaltReview.TabIndex = 13
        Me.chkNoCobaltReview.UseVisualStyleBackColor = True
        '
        'chkUseCobaltAdvisor
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.chkUseCobaltAdvisor, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.chkUseCobaltAdvisor.AutoSize = True
        Me.mandatoryExtenderPreferences.SetClients(Me.chkUseCobaltAdvisor, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.chkUseCobaltAdvisor, Nothing)
        Me.chkUseCobaltAdvisor.Location = New System.Drawing.Point(116, 61)
        Me.chkUseCobaltAdvisor.Name = "chkUseCobaltAdvisor"
        Me.chkUseCobaltAdvisor.Size = New System.Drawing.Size(15, 14)
        Me.chkUseCobaltAdvisor.TabIndex = 12
        Me.chkUseCobaltAdvisor.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(21, 132)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(149, 13)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "Group to review these for you"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(21, 113)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(561, 13)
        Me.Label42.TabIndex = 8
        Me.Label42.Text = "You are happy that you current protection policies and benefits are sufficient for your needs and do not wish for Harbourline"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(187, 86)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(23, 13)
        Me.Label41.TabIndex = 7
        Me.Label41.Text = "OR"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(21, 21)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(434, 13)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "One of our Harbourline Group consultants will contact you shortly to review your"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(-3, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(257, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Life Cover / Critical Illness Cover / Income Protection"
        '
        'optRateMove
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.optRateMove, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.optRateMove.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderPreferences.SetClients(Me.optRateMove, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.mandatoryExtenderPreferences.SetContainer(Me.optRateMove, Me.TabPage2)
        Me.optRateMove.Location = New System.Drawing.Point(528, 144)
        Me.mandatoryExtenderPreferences.SetMandatory(Me.optRateMove, True)
        Me.optRateMove.Name = "optRateMove"
        Me.optRateMove.Size = New System.Drawing.Size(96, 16)
        Me.optRateMove.TabIndex = 4
        '
        'optMove
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.optMove, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.optMove.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderPreferences.SetClients(Me.optMove, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.mandatoryExtenderPreferences.SetContainer(Me.optMove, Me.TabPage2)
        Me.optMove.Location = New System.Drawing.Point(528, 80)
        Me.mandatoryExtenderPreferences.SetMandatory(Me.optMove, True)
        Me.optMove.Name = "optMove"
        Me.optMove.Size = New System.Drawing.Size(96, 16)
        Me.optMove.TabIndex = 2
        '
        'optPayOffMortgage
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.optPayOffMortgage, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.optPayOffMortgage.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderPreferences.SetClients(Me.optPayOffMortgage, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.mandatoryExtenderPreferences.SetContainer(Me.optPayOffMortgage, Me.TabPage2)
        Me.optPayOffMortgage.Location = New System.Drawing.Point(528, 24)
        Me.mandatoryExtenderPreferences.SetMandatory(Me.optPayOffMortgage, True)
        Me.optPayOffMortgage.Name = "optPayOffMortgage"
        Me.optPayOffMortgage.Size = New System.Drawing.Size(96, 16)
        Me.optPayOffMortgage.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(772, 524)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "3 of 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(57, 296)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(566, 39)
        Me.Label34.TabIndex = 11
        Me.Label34.Text = resources.GetString("Label34.Text")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(37, 273)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(183, 13)
        Me.Label33.TabIndex = 10
        Me.Label33.Text = "ADVENTUROUS - Pure Interest Only"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(57, 224)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(568, 39)
        Me.Label32.TabIndex = 9
        Me.Label32.Text = resources.GetString("Label32.Text")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(37, 202)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(93, 13)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "ADVENTUROUS:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(57, 154)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(568, 39)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = resources.GetString("Label30.Text")
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(37, 131)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(67, 13)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "BALANCED:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(58, 108)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(474, 13)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "Would you be happiest in the knowledge that your mortgage is guaranteed to be repaid at maturity?"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(37, 85)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 13)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "CAUTIOUS:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(390, 66)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 13)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "Applicant 2"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(259, 66)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Applicant 1"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(37, 44)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(480, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Please read the following statments carefully and tick the box which best reflects your attitude to risk."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(79, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Attitude to Risk"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.App2Cautious)
        Me.Panel2.Controls.Add(Me.App2Balanced)
        Me.Panel2.Controls.Add(Me.App2Adventurious)
        Me.Panel2.Controls.Add(Me.App2AdventuriousInterestOnly)
        Me.Panel2.Location = New System.Drawing.Point(407, 85)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(19, 211)
        Me.Panel2.TabIndex = 21
        '
        'App2Cautious
        '
        Me.App2Cautious.AutoSize = True
        Me.App2Cautious.Location = New System.Drawing.Point(3, 0)
        Me.App2Cautious.Name = "App2Cautious"
        Me.App2Cautious.Size = New System.Drawing.Size(14, 13)
        Me.App2Cautious.TabIndex = 0
        Me.App2Cautious.UseVisualStyleBackColor = True
        '
        'App2Balanced
        '
        Me.App2Balanced.AutoSize = True
        Me.App2Balanced.Location = New System.Drawing.Point(3, 46)
        Me.App2Balanced.Name = "App2Balanced"
        Me.App2Balanced.Size = New System.Drawing.Size(14, 13)
        Me.App2Balanced.TabIndex = 1
        Me.App2Balanced.UseVisualStyleBackColor = True
        '
        'App2Adventurious
        '
        Me.App2Adventurious.AutoSize = True
        Me.App2Adventurious.Location = New System.Drawing.Point(3, 117)
        Me.App2Adventurious.Name = "App2Adventurious"
        Me.App2Adventurious.Size = New System.Drawing.Size(14, 13)
        Me.App2Adventurious.TabIndex = 2
        Me.App2Adventurious.UseVisualStyleBackColor = True
        '
        'App2AdventuriousInterestOnly
        '
        Me.App2AdventuriousInterestOnly.AutoSize = True
        Me.App2AdventuriousInterestOnly.Location = New System.Drawing.Point(3, 188)
        Me.App2AdventuriousInterestOnly.Name = "App2AdventuriousInterestOnly"
        Me.App2AdventuriousInterestOnly.Size = New System.Drawing.Size(14, 13)
        Me.App2AdventuriousInterestOnly.TabIndex = 3
        Me.App2AdventuriousInterestOnly.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.App1Cautious)
        Me.Panel1.Controls.Add(Me.App1Balanced)
        Me.Panel1.Controls.Add(Me.App1Adventurious)
        Me.Panel1.Controls.Add(Me.App1AdventuriousInterestOnly)
        Me.Panel1.Location = New System.Drawing.Point(275, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(19, 211)
        Me.Panel1.TabIndex = 20
        '
        'App1Cautious
        '
        Me.App1Cautious.AutoSize = True
        Me.App1Cautious.Location = New System.Drawing.Point(3, 0)
        Me.App1Cautious.Name = "App1Cautious"
        Me.App1Cautious.Size = New System.Drawing.Size(14, 13)
        Me.App1Cautious.TabIndex = 0
        Me.App1Cautious.UseVisualStyleBackColor = True
        '
        'App1Balanced
        '
        Me.App1Balanced.AutoSize = True
        Me.App1Balanced.Location = New System.Drawing.Point(3, 46)
        Me.App1Balanced.Name = "App1Balanced"
        Me.App1Balanced.Size = New System.Drawing.Size(14, 13)
        Me.App1Balanced.TabIndex = 1
        Me.App1Balanced.UseVisualStyleBackColor = True
        '
        'App1Adventurious
        '
        Me.App1Adventurious.AutoSize = True
        Me.App1Adventurious.Location = New System.Drawing.Point(3, 117)
        Me.App1Adventurious.Name = "App1Adventurious"
        Me.App1Adventurious.Size = New System.Drawing.Size(14, 13)
        Me.App1Adventurious.TabIndex = 2
        Me.App1Adventurious.UseVisualStyleBackColor = True
        '
        'App1AdventuriousInterestOnly
        '
        Me.App1AdventuriousInterestOnly.AutoSize = True
        Me.App1AdventuriousInterestOnly.Location = New System.Drawing.Point(3, 188)
        Me.App1AdventuriousInterestOnly.Name = "App1AdventuriousInterestOnly"
        Me.App1AdventuriousInterestOnly.Size = New System.Drawing.Size(14, 13)
        Me.App1AdventuriousInterestOnly.TabIndex = 3
        Me.App1AdventuriousInterestOnly.UseVisualStyleBackColor = True
        '
        'TabLanvalorAttitude
        '
        Me.TabLanvalorAttitude.BackColor = System.Drawing.Color.Transparent
        Me.TabLanvalorAttitude.Controls.Add(Me.GroupBoxAttitude)
        Me.TabLanvalorAttitude.Location = New System.Drawing.Point(4, 22)
        Me.TabLanvalorAttitude.Name = "TabLanvalorAttitude"
        Me.TabLanvalorAttitude.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLanvalorAttitude.Size = New System.Drawing.Size(772, 524)
        Me.TabLanvalorAttitude.TabIndex = 3
        Me.TabLanvalorAttitude.Text = "3 of 3"
        Me.TabLanvalorAttitude.UseVisualStyleBackColor = True
        '
        'GroupBoxAttitude
        '
        Me.GroupBoxAttitude.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxAttitude.Controls.Add(Me.lblRepayingYourMortgageText)
        Me.GroupBoxAttitude.Controls.Add(Me.NumTotal3)
        Me.GroupBoxAttitude.Controls.Add(Me.NumTotal1)
        Me.GroupBoxAttitude.Controls.Add(Me.NumTotal2)
        Me.GroupBoxAttitude.Controls.Add(Me.NumTotal4)
        Me.GroupBoxAttitude.Controls.Add(Me.numIOPart)
        Me.GroupBoxAttitude.Controls.Add(Me.NumRepayPart)
        Me.GroupBoxAttitude.Controls.Add(Me.numRepaymentLoan)
        Me.GroupBoxAttitude.Controls.Add(Me.lblRepayingYourMortgage)
        Me.GroupBoxAttitude.Controls.Add(Me.Label38)
        Me.GroupBoxAttitude.Controls.Add(Me.Label9)
        Me.GroupBoxAttitude.Controls.Add(Me.Label8)
        Me.GroupBoxAttitude.Controls.Add(Me.Label7)
        Me.GroupBoxAttitude.Controls.Add(Me.Label6)
        Me.GroupBoxAttitude.Controls.Add(Me.Label5)
        Me.GroupBoxAttitude.Controls.Add(Me.Label4)
        Me.GroupBoxAttitude.Controls.Add(Me.rbRiskAll)
        Me.GroupBoxAttitude.Controls.Add(Me.rbRiskPart)
        Me.GroupBoxAttitude.Controls.Add(Me.rbRiskGuaranteed)
        Me.GroupBoxAttitude.Controls.Add(Me.btnRepayMortgage)
        Me.GroupBoxAttitude.Location = New System.Drawing.Point(6, 18)
        Me.GroupBoxAttitude.Name = "GroupBoxAttitude"
        Me.GroupBoxAttitude.Size = New System.Drawing.Size(760, 450)
        Me.GroupBoxAttitude.TabIndex = 0
        Me.GroupBoxAttitude.TabStop = False
        Me.GroupBoxAttitude.Text = "Attitude to risk:"
        '
        'lblRepayingYourMortgageText
        '
        Me.lblRepayingYourMortgageText.Location = New System.Drawing.Point(178, 26)
        Me.lblRepayingYourMortgageText.Name = "lblRepayingYourMortgageText"
        Me.lblRepayingYourMortgageText.Size = New System.Drawing.Size(200, 28)
        Me.lblRepayingYourMortgageText.TabIndex = 27
        Me.lblRepayingYourMortgageText.Text = "Click this button for an explanation of Repayment and Interest only mortgages"
        '
        'NumTotal3
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.NumTotal3, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.NumTotal3.BackColor = System.Drawing.SystemColors.Control
        Me.mandatoryExtenderPreferences.SetClients(Me.NumTotal3, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.NumTotal3, Nothing)
        Me.NumTotal3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.NumTotal3.Location = New System.Drawing.Point(655, 171)
        Me.NumTotal3.MaxLength = 9
        Me.NumTotal3.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumTotal3.Name = "NumTotal3"
        Me.NumTotal3.Readonly = True
        Me.NumTotal3.Readonly = True
        Me.NumTotal3.Size = New System.Drawing.Size(80, 20)
        Me.NumTotal3.TabIndex = 26
        Me.NumTotal3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumTotal3.Value = Nothing
        '
        'NumTotal1
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.NumTotal1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.NumTotal1.BackColor = System.Drawing.SystemColors.Control
        Me.mandatoryExtenderPreferences.SetClients(Me.NumTotal1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.NumTotal1, Nothing)
        Me.NumTotal1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.NumTotal1.Location = New System.Drawing.Point(655, 100)
        Me.NumTotal1.MaxLength = 9
        Me.NumTotal1.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumTotal1.Name = "NumTotal1"
        Me.NumTotal1.Readonly = True
        Me.NumTotal1.Readonly = True
        Me.NumTotal1.Size = New System.Drawing.Size(80, 20)
        Me.NumTotal1.TabIndex = 25
        Me.NumTotal1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumTotal1.Value = Nothing
        '
        'NumTotal2
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.NumTotal2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.NumTotal2.BackColor = System.Drawing.SystemColors.Control
        Me.mandatoryExtenderPreferences.SetClients(Me.NumTotal2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.NumTotal2, Nothing)
        Me.NumTotal2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.NumTotal2.Location = New System.Drawing.Point(655, 136)
        Me.NumTotal2.MaxLength = 9
        Me.NumTotal2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumTotal2.Name = "NumTotal2"
        Me.NumTotal2.Readonly = True
        Me.NumTotal2.Readonly = True
        Me.NumTotal2.Size = New System.Drawing.Size(80, 20)
        Me.NumTotal2.TabIndex = 24
        Me.NumTotal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumTotal2.Value = Nothing
        '
        'NumTotal4
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.NumTotal4, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.NumTotal4.BackColor = System.Drawing.SystemColors.Control
        Me.mandatoryExtenderPreferences.SetClients(Me.NumTotal4, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.NumTotal4, Nothing)
        Me.NumTotal4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.NumTotal4.Location = New System.Drawing.Point(519, 171)
        Me.NumTotal4.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumTotal4.Name = "NumTotal4"
        Me.NumTotal4.Readonly = True
        Me.NumTotal4.Readonly = True
        Me.NumTotal4.Size = New System.Drawing.Size(80, 20)
        Me.NumTotal4.TabIndex = 4
        Me.NumTotal4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumTotal4.Value = Nothing
        '
        'numIOPart
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.numIOPart, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderPreferences.SetClients(Me.numIOPart, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.numIOPart, Nothing)
        Me.numIOPart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIOPart.Location = New System.Drawing.Point(519, 136)
        Me.numIOPart.MaxLength = 9
        Me.numIOPart.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIOPart.Name = "numIOPart"
        Me.numIOPart.Readonly = False
        Me.numIOPart.Size = New System.Drawing.Size(80, 20)
        Me.numIOPart.TabIndex = 3
        Me.numIOPart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIOPart.Value = Nothing
        '
        'NumRepayPart
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.NumRepayPart, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderPreferences.SetClients(Me.NumRepayPart, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.NumRepayPart, Nothing)
        Me.NumRepayPart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NumRepayPart.Location = New System.Drawing.Point(389, 136)
        Me.NumRepayPart.MaxLength = 9
        Me.NumRepayPart.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumRepayPart.Name = "NumRepayPart"
        Me.NumRepayPart.Readonly = False
        Me.NumRepayPart.Size = New System.Drawing.Size(80, 20)
        Me.NumRepayPart.TabIndex = 2
        Me.NumRepayPart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumRepayPart.Value = Nothing
        '
        'numRepaymentLoan
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.numRepaymentLoan, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.numRepaymentLoan.BackColor = System.Drawing.SystemColors.Control
        Me.mandatoryExtenderPreferences.SetClients(Me.numRepaymentLoan, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.numRepaymentLoan, Nothing)
        Me.numRepaymentLoan.ForeColor = System.Drawing.SystemColors.GrayText
        Me.numRepaymentLoan.Location = New System.Drawing.Point(389, 100)
        Me.numRepaymentLoan.MaxLength = 9
        Me.numRepaymentLoan.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numRepaymentLoan.Name = "numRepaymentLoan"
        Me.numRepaymentLoan.Readonly = True
        Me.numRepaymentLoan.Readonly = True
        Me.numRepaymentLoan.Size = New System.Drawing.Size(80, 20)
        Me.numRepaymentLoan.TabIndex = 1
        Me.numRepaymentLoan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numRepaymentLoan.Value = Nothing
        '
        'lblRepayingYourMortgage
        '
        Me.lblRepayingYourMortgage.AutoSize = True
        Me.lblRepayingYourMortgage.Location = New System.Drawing.Point(12, 73)
        Me.lblRepayingYourMortgage.Name = "lblRepayingYourMortgage"
        Me.lblRepayingYourMortgage.Size = New System.Drawing.Size(265, 13)
        Me.lblRepayingYourMortgage.TabIndex = 19
        Me.lblRepayingYourMortgage.Text = "Please indicate your attitude to repaying your mortgage"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(624, 174)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(13, 13)
        Me.Label38.TabIndex = 18
        Me.Label38.Text = "="
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(624, 137)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "="
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(624, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "="
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(492, 139)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "+"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(652, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 29)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Total new mortgage"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(516, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Interest only"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(386, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Repayment"
        '
        'rbRiskAll
        '
        Me.rbRiskAll.AutoSize = True
        Me.rbRiskAll.Location = New System.Drawing.Point(15, 172)
        Me.rbRiskAll.Name = "rbRiskAll"
        Me.rbRiskAll.Size = New System.Drawing.Size(251, 17)
        Me.rbRiskAll.TabIndex = 4
        Me.rbRiskAll.TabStop = True
        Me.rbRiskAll.Text = "Take a risk that the mortgage may not be repaid"
        Me.rbRiskAll.UseVisualStyleBackColor = True
        '
        'rbRiskPart
        '
        Me.rbRiskPart.AutoSize = True
        Me.rbRiskPart.Location = New System.Drawing.Point(15, 137)
        Me.rbRiskPart.Name = "rbRiskPart"
        Me.rbRiskPart.Size = New System.Drawing.Size(343, 17)
        Me.rbRiskPart.TabIndex = 3
        Me.rbRiskPart.TabStop = True
        Me.rbRiskPart.Text = "Guarantee to repay part of the mortgage, take a risk on the balance"
        Me.rbRiskPart.UseVisualStyleBackColor = True
        '
        'rbRiskGuaranteed
        '
        Me.rbRiskGuaranteed.AutoSize = True
        Me.rbRiskGuaranteed.Location = New System.Drawing.Point(15, 101)
        Me.rbRiskGuaranteed.Name = "rbRiskGuaranteed"
        Me.rbRiskGuaranteed.Size = New System.Drawing.Size(249, 17)
        Me.rbRiskGuaranteed.TabIndex = 2
        Me.rbRiskGuaranteed.TabStop = True
        Me.rbRiskGuaranteed.Text = "Guarantee to repay the mortgage at end of term"
        Me.rbRiskGuaranteed.UseVisualStyleBackColor = True
        '
        'btnRepayMortgage
        '
        Me.btnRepayMortgage.Location = New System.Drawing.Point(15, 26)
        Me.btnRepayMortgage.Name = "btnRepayMortgage"
        Me.btnRepayMortgage.Size = New System.Drawing.Size(157, 28)
        Me.btnRepayMortgage.TabIndex = 0
        Me.btnRepayMortgage.Text = "Repaying your mortgage"
        Me.btnRepayMortgage.UseVisualStyleBackColor = True
        '
        'MortPrefs
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "MortPrefs"
        Me.Size = New System.Drawing.Size(783, 553)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PanelIncomeChange.ResumeLayout(False)
        Me.PanelIncomeChange.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.AttidudeToRisk.ResumeLayout(False)
        Me.AttidudeToRisk.PerformLayout()
        Me.LifeCover.ResumeLayout(False)
        Me.LifeCover.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabLanvalorAttitude.ResumeLayout(False)
        Me.GroupBoxAttitude.ResumeLayout(False)
        Me.GroupBoxAttitude.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtPayOffMortgage As System.Windows.Forms.TextBox
    Friend WithEvents txtMove As System.Windows.Forms.TextBox
    Friend WithEvents txtRateMove As System.Windows.Forms.TextBox
    Friend WithEvents txtExpenditureChange As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeChange As System.Windows.Forms.TextBox
    Friend WithEvents optInvestment As crm.OptionYesNo
    Friend WithEvents optIncomeChange As crm.OptionYesNo
    Friend WithEvents optExpenditureChange As crm.OptionYesNo
    Friend WithEvents optPayOffMortgage As crm.OptionYesNo
    Friend WithEvents optMove As crm.OptionYesNo
    Friend WithEvents optRateMove As crm.OptionYesNo
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents LabelFutureRateMove As System.Windows.Forms.Label
    Private WithEvents lblPayOffMortgage As System.Windows.Forms.Label
    Private WithEvents lblMove As System.Windows.Forms.Label
    Private WithEvents lblRateMove As System.Windows.Forms.Label
    Private WithEvents lblExpenditureChange As System.Windows.Forms.Label
    Private WithEvents lblIncomeChange As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents Label18 As System.Windows.Forms.Label
    Private WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents lblINONLY As System.Windows.Forms.Label
    Friend WithEvents numIO As crm.NumberBox
    Friend WithEvents numRepay As crm.NumberBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblExplanatory As System.Windows.Forms.Label
    Friend WithEvents lblExplanatory2 As System.Windows.Forms.Label
    Friend WithEvents lblExplanatory3 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents AttidudeToRisk As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents App1AdventuriousInterestOnly As System.Windows.Forms.RadioButton
    Friend WithEvents App1Adventurious As System.Windows.Forms.RadioButton
    Friend WithEvents App1Balanced As System.Windows.Forms.RadioButton
    Friend WithEvents App1Cautious As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents App2Cautious As System.Windows.Forms.RadioButton
    Friend WithEvents App2Balanced As System.Windows.Forms.RadioButton
    Friend WithEvents App2Adventurious As System.Windows.Forms.RadioButton
    Friend WithEvents App2AdventuriousInterestOnly As System.Windows.Forms.RadioButton
    Friend WithEvents LifeCover As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents chkUseCobaltAdvisor As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoCobaltReview As System.Windows.Forms.CheckBox
    Friend WithEvents btnIOmortQuest As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents mandatoryExtenderPreferences As crm.MandatoryExtender
    Friend WithEvents TabLanvalorAttitude As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxAttitude As System.Windows.Forms.GroupBox
    Friend WithEvents rbRiskAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbRiskPart As System.Windows.Forms.RadioButton
    Friend WithEvents rbRiskGuaranteed As System.Windows.Forms.RadioButton
    Friend WithEvents btnRepayMortgage As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MortgagePreferencesRateTypes As crm.MortgagePreferencesRateTypes
    Friend WithEvents PanelIncomeChange As System.Windows.Forms.Panel
    Friend WithEvents lblRepayingYourMortgage As System.Windows.Forms.Label
    Friend WithEvents numRepaymentLoan As crm.NumberBox
    Friend WithEvents NumRepayPart As crm.NumberBox
    Friend WithEvents numIOPart As crm.NumberBox
    Friend WithEvents NumTotal4 As crm.NumberBox
    Friend WithEvents NumTotal3 As crm.NumberBox
    Friend WithEvents NumTotal1 As crm.NumberBox
    Friend WithEvents NumTotal2 As crm.NumberBox
    Friend WithEvents lblRepayingYourMortgageText As System.Windows.Forms.Label
End Class
