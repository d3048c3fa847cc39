<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MortPrefs
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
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
    Friend WithEvents AttidudeToRisk As System.Windows.Forms.Panel
    Friend WithEvents LifeCover As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents btnIOmortQuest As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents mandatoryExtenderPreferences As crm.MandatoryExtender
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MortPrefs))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PanelIncomeChange = New System.Windows.Forms.Panel
        Me.txtIncomeChange = New System.Windows.Forms.TextBox
        Me.txtExpenditureChange = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblIncomeChange = New System.Windows.Forms.Label
        Me.optExpenditureChange = New crm.OptionYesNo
        Me.optIncomeChange = New crm.OptionYesNo
        Me.lblExpenditureChange = New System.Windows.Forms.Label
        Me.MortgagePreferencesRateTypes = New MortgagePreferencesRateTypes
        Me.lblExplanatory2 = New System.Windows.Forms.Label
        Me.lblExplanatory = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnIOmortQuest = New System.Windows.Forms.Button
        Me.lblExplanatory3 = New System.Windows.Forms.Label
        Me.AttidudeToRisk = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.numRepay = New crm.NumberBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.numIO = New crm.NumberBox
        Me.lblINONLY = New System.Windows.Forms.Label
        Me.optInvestment = New crm.OptionYesNo
        Me.txtMove = New System.Windows.Forms.TextBox
        Me.lblMove = New System.Windows.Forms.Label
        Me.txtRateMove = New System.Windows.Forms.TextBox
        Me.lblRateMove = New System.Windows.Forms.Label
        Me.txtPayOffMortgage = New System.Windows.Forms.TextBox
        Me.lblPayOffMortgage = New System.Windows.Forms.Label
        Me.LabelFutureRateMove = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.LifeCover = New System.Windows.Forms.Panel
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.optRateMove = New crm.OptionYesNo
        Me.optMove = New crm.OptionYesNo
        Me.optPayOffMortgage = New crm.OptionYesNo
        Me.mandatoryExtenderPreferences = New crm.MandatoryExtender(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanelIncomeChange.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.AttidudeToRisk.SuspendLayout()
        Me.LifeCover.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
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
        Me.Label12.Text = "Might your income or expenditure change significantly within the foreseeable futu" & _
            "re?  (3 to 7 years)"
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
        Me.mandatoryExtenderPreferences.SetClients(Me.optExpenditureChange, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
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
        Me.mandatoryExtenderPreferences.SetClients(Me.optIncomeChange, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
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
        Me.lblExplanatory.Text = "I have explained higher lending charges, the cost, implications and personal liab" & _
            "ilities, even if the lender funds this charge on behalf of the client."
        Me.lblExplanatory.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnIOmortQuest)
        Me.TabPage2.Controls.Add(Me.lblExplanatory3)
        Me.TabPage2.Controls.Add(Me.AttidudeToRisk)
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
        Me.lblExplanatory3.Text = "I have explained the different types of mortgage products e.g. variable, cashback" & _
            ", discount, tracker, fixed, capped, flexible, LIBOR."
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
        Me.Label19.Text = "You prefer to accumulate savings to repay your mortgage when it is due. You under" & _
            "stand there is a risk that your savings may not be sufficient to do so."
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
        Me.mandatoryExtenderPreferences.SetClients(Me.numRepay, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.numRepay, Me.AttidudeToRisk)
        Me.numRepay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numRepay.Location = New System.Drawing.Point(517, 64)
        Me.mandatoryExtenderPreferences.SetMandatory(Me.numRepay, True)
        Me.numRepay.MaxLength = 3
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
        Me.Label21.Text = "You are not concerned with making regular monthly contributions towards repaying " & _
            "the capital element of the mortgage. You will make your own arrangements to clea" & _
            "r the debt."
        '
        'numIO
        '
        Me.mandatoryExtenderPreferences.SetAlertStyle(Me.numIO, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.mandatoryExtenderPreferences.SetClients(Me.numIO, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.numIO, Me.lblINONLY)
        Me.numIO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIO.Location = New System.Drawing.Point(517, 16)
        Me.mandatoryExtenderPreferences.SetMandatory(Me.numIO, True)
        Me.numIO.MaxLength = 3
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
        Me.mandatoryExtenderPreferences.SetClients(Me.optInvestment, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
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
        Me.LifeCover.Controls.Add(Me.Label36)
        Me.LifeCover.Controls.Add(Me.Label43)
        Me.LifeCover.Controls.Add(Me.Label41)
        Me.LifeCover.Controls.Add(Me.Label35)
        Me.LifeCover.Location = New System.Drawing.Point(11, 221)
        Me.LifeCover.Name = "LifeCover"
        Me.LifeCover.Size = New System.Drawing.Size(643, 252)
        Me.LifeCover.TabIndex = 7
        Me.LifeCover.Visible = False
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
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(21, 132)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(149, 13)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "Capital to review these for you"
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
        Me.mandatoryExtenderPreferences.SetClients(Me.optRateMove, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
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
        Me.mandatoryExtenderPreferences.SetClients(Me.optMove, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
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
        Me.mandatoryExtenderPreferences.SetClients(Me.optPayOffMortgage, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderPreferences.SetContainer(Me.optPayOffMortgage, Me.TabPage2)
        Me.optPayOffMortgage.Location = New System.Drawing.Point(528, 24)
        Me.mandatoryExtenderPreferences.SetMandatory(Me.optPayOffMortgage, True)
        Me.optPayOffMortgage.Name = "optPayOffMortgage"
        Me.optPayOffMortgage.Size = New System.Drawing.Size(96, 16)
        Me.optPayOffMortgage.TabIndex = 0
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
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MortgagePreferencesRateTypes As MortgagePreferencesRateTypes
    Friend WithEvents PanelIncomeChange As System.Windows.Forms.Panel
End Class
