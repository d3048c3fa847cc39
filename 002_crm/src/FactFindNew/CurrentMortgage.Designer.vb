Namespace FactFindNew
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CurrentMortgage
    Inherits System.Windows.Forms.UserControl

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CurrentMortgage))
        Me.ExistMortPanel = New System.Windows.Forms.Panel
        Me.AddressDetailsButton = New System.Windows.Forms.Button
        Me.BTLPanel = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.optBuyToLet = New crm.OptionYesNo
        Me.txtPrice = New crm.NumberBox
        Me.txtMonthlyPay = New crm.NumberBox
        Me.txtRate = New crm.NumberBox
        Me.txtTerm = New crm.NumberBox
        Me.txtOutstandLoan = New crm.NumberBox
        Me.optPenaltiesLanvalor = New crm.OptionYesNoDontKnow
        Me.txtRateEndDate = New crm.DateLookup
        Me.PanelPinkText = New System.Windows.Forms.Panel
        Me.lbb = New System.Windows.Forms.Label
        Me.lba = New System.Windows.Forms.Label
        Me.GroupInterestOnly = New System.Windows.Forms.GroupBox
        Me.txtInterrestOnly = New crm.NumberBox
        Me.optKeepRepayVech = New crm.OptionYesNo
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblRepaymentAmount = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboRepayVehicle = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.optPenalties = New crm.OptionYesNo
        Me.pnlPenalties = New System.Windows.Forms.Panel
        Me.txtPenaltiesAmount = New crm.NumberBox
        Me.txtPenaltiesAmountLanvalor = New crm.NumberBox
        Me.optPayPenaltiesLanvalor = New crm.OptionYesNoDontKnow
        Me.dteERCEndDate = New crm.DateLookup
        Me.optPayPenalties = New crm.OptionYesNo
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblERCEndDate = New System.Windows.Forms.Label
        Me.Portable = New System.Windows.Forms.ComboBox
        Me.Holders = New System.Windows.Forms.ComboBox
        Me.RateType = New System.Windows.Forms.ComboBox
        Me.RepaymentType = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboLender = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAccountNo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cboCurrentMortgage = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnCreateExistMort = New System.Windows.Forms.Button
        Me.AddExistingProductButton = New System.Windows.Forms.Button
        Me.RemoveExistingProductButton = New System.Windows.Forms.Button
        Me.mandatoryExtenderCurrentMortgage = New crm.MandatoryExtender(Me.components)
        Me.ExistMortPanel.SuspendLayout()
        Me.BTLPanel.SuspendLayout()
        Me.PanelPinkText.SuspendLayout()
        Me.GroupInterestOnly.SuspendLayout()
        Me.pnlPenalties.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExistMortPanel
        '
        Me.ExistMortPanel.Controls.Add(Me.AddressDetailsButton)
        Me.ExistMortPanel.Controls.Add(Me.BTLPanel)
        Me.ExistMortPanel.Controls.Add(Me.txtPrice)
        Me.ExistMortPanel.Controls.Add(Me.txtMonthlyPay)
        Me.ExistMortPanel.Controls.Add(Me.txtRate)
        Me.ExistMortPanel.Controls.Add(Me.txtTerm)
        Me.ExistMortPanel.Controls.Add(Me.txtOutstandLoan)
        Me.ExistMortPanel.Controls.Add(Me.optPenaltiesLanvalor)
        Me.ExistMortPanel.Controls.Add(Me.txtRateEndDate)
        Me.ExistMortPanel.Controls.Add(Me.PanelPinkText)
        Me.ExistMortPanel.Controls.Add(Me.GroupInterestOnly)
        Me.ExistMortPanel.Controls.Add(Me.Label20)
        Me.ExistMortPanel.Controls.Add(Me.optPenalties)
        Me.ExistMortPanel.Controls.Add(Me.pnlPenalties)
        Me.ExistMortPanel.Controls.Add(Me.Portable)
        Me.ExistMortPanel.Controls.Add(Me.Holders)
        Me.ExistMortPanel.Controls.Add(Me.RateType)
        Me.ExistMortPanel.Controls.Add(Me.RepaymentType)
        Me.ExistMortPanel.Controls.Add(Me.Label19)
        Me.ExistMortPanel.Controls.Add(Me.Label16)
        Me.ExistMortPanel.Controls.Add(Me.Label15)
        Me.ExistMortPanel.Controls.Add(Me.Label14)
        Me.ExistMortPanel.Controls.Add(Me.Label9)
        Me.ExistMortPanel.Controls.Add(Me.Label8)
        Me.ExistMortPanel.Controls.Add(Me.Label7)
        Me.ExistMortPanel.Controls.Add(Me.Label6)
        Me.ExistMortPanel.Controls.Add(Me.Label5)
        Me.ExistMortPanel.Controls.Add(Me.Label4)
        Me.ExistMortPanel.Controls.Add(Me.Label2)
        Me.ExistMortPanel.Controls.Add(Me.cboLender)
        Me.ExistMortPanel.Controls.Add(Me.Label1)
        Me.ExistMortPanel.Controls.Add(Me.txtAccountNo)
        Me.ExistMortPanel.Controls.Add(Me.Label3)
        Me.ExistMortPanel.Location = New System.Drawing.Point(4, 55)
        Me.ExistMortPanel.Name = "ExistMortPanel"
        Me.ExistMortPanel.Size = New System.Drawing.Size(688, 479)
        Me.ExistMortPanel.TabIndex = 4
        Me.ExistMortPanel.Visible = False
        '
        'AddressDetailsButton
        '
        Me.AddressDetailsButton.Location = New System.Drawing.Point(585, 5)
        Me.AddressDetailsButton.Name = "AddressDetailsButton"
        Me.AddressDetailsButton.Size = New System.Drawing.Size(96, 24)
        Me.AddressDetailsButton.TabIndex = 2
        Me.AddressDetailsButton.Text = "Address Details"
        Me.AddressDetailsButton.UseVisualStyleBackColor = True
        '
        'BTLPanel
        '
        Me.BTLPanel.Controls.Add(Me.Label12)
        Me.BTLPanel.Controls.Add(Me.optBuyToLet)
        Me.BTLPanel.Location = New System.Drawing.Point(507, 40)
        Me.BTLPanel.Name = "BTLPanel"
        Me.BTLPanel.Size = New System.Drawing.Size(163, 21)
        Me.BTLPanel.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(-3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 18)
        Me.Label12.TabIndex = 56
        Me.Label12.Text = "Buy To Let"
        '
        'optBuyToLet
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.optBuyToLet, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optBuyToLet.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.optBuyToLet, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.optBuyToLet, Nothing)
        Me.optBuyToLet.Location = New System.Drawing.Point(75, 0)
        Me.optBuyToLet.Name = "optBuyToLet"
        Me.optBuyToLet.Size = New System.Drawing.Size(88, 16)
        Me.optBuyToLet.TabIndex = 0
        '
        'txtPrice
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.txtPrice, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.txtPrice, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.txtPrice, Nothing)
        Me.txtPrice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrice.Location = New System.Drawing.Point(154, 249)
        Me.txtPrice.MaxLength = 9
        Me.txtPrice.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Readonly = False
        Me.txtPrice.Size = New System.Drawing.Size(96, 20)
        Me.txtPrice.TabIndex = 14
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrice.Value = Nothing
        '
        'txtMonthlyPay
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.txtMonthlyPay, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.txtMonthlyPay, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.txtMonthlyPay, Nothing)
        Me.txtMonthlyPay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMonthlyPay.Location = New System.Drawing.Point(306, 68)
        Me.txtMonthlyPay.MaxLength = 9
        Me.txtMonthlyPay.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMonthlyPay.Name = "txtMonthlyPay"
        Me.txtMonthlyPay.Readonly = False
        Me.txtMonthlyPay.Size = New System.Drawing.Size(86, 20)
        Me.txtMonthlyPay.TabIndex = 7
        Me.txtMonthlyPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMonthlyPay.Value = Nothing
        '
        'txtRate
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.txtRate, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.txtRate, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.txtRate, Nothing)
        Me.txtRate.DecimalPlaces = 2
        Me.txtRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.Location = New System.Drawing.Point(131, 69)
        Me.txtRate.MaxLength = 5
        Me.txtRate.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Readonly = False
        Me.txtRate.Size = New System.Drawing.Size(55, 20)
        Me.txtRate.TabIndex = 6
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRate.Value = Nothing
        '
        'txtTerm
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.txtTerm, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.txtTerm, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.txtTerm, Nothing)
        Me.txtTerm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTerm.Location = New System.Drawing.Point(378, 37)
        Me.txtTerm.MaxLength = 2
        Me.txtTerm.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTerm.Name = "txtTerm"
        Me.txtTerm.Readonly = False
        Me.txtTerm.Size = New System.Drawing.Size(43, 20)
        Me.txtTerm.TabIndex = 4
        Me.txtTerm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTerm.Value = Nothing
        '
        'txtOutstandLoan
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.txtOutstandLoan, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtOutstandLoan.BackColor = System.Drawing.SystemColors.Window
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.txtOutstandLoan, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.txtOutstandLoan, Nothing)
        Me.txtOutstandLoan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOutstandLoan.Location = New System.Drawing.Point(159, 37)
        Me.txtOutstandLoan.MaxLength = 9
        Me.txtOutstandLoan.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOutstandLoan.Name = "txtOutstandLoan"
        Me.txtOutstandLoan.Readonly = False
        Me.txtOutstandLoan.Size = New System.Drawing.Size(100, 20)
        Me.txtOutstandLoan.TabIndex = 3
        Me.txtOutstandLoan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOutstandLoan.Value = Nothing
        '
        'optPenaltiesLanvalor
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.optPenaltiesLanvalor, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optPenaltiesLanvalor.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.optPenaltiesLanvalor, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.optPenaltiesLanvalor, Nothing)
        Me.optPenaltiesLanvalor.HideDontKnowOption = False
        Me.optPenaltiesLanvalor.Location = New System.Drawing.Point(424, 146)
        Me.optPenaltiesLanvalor.Name = "optPenaltiesLanvalor"
        Me.optPenaltiesLanvalor.Size = New System.Drawing.Size(195, 17)
        Me.optPenaltiesLanvalor.TabIndex = 12
        Me.optPenaltiesLanvalor.Visible = False
        '
        'txtRateEndDate
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.txtRateEndDate, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtRateEndDate.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.txtRateEndDate, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.txtRateEndDate, Nothing)
        Me.txtRateEndDate.DateString = ""
        Me.txtRateEndDate.DisplayTime = False
        Me.txtRateEndDate.DontAllowFutureDates = False
        Me.txtRateEndDate.FutureDate = False
        Me.txtRateEndDate.Location = New System.Drawing.Point(442, 101)
        Me.txtRateEndDate.Name = "txtRateEndDate"
        Me.txtRateEndDate.NotMoreThan12MonthsAgo = False
        Me.txtRateEndDate.Size = New System.Drawing.Size(190, 24)
        Me.txtRateEndDate.TabIndex = 10
        '
        'PanelPinkText
        '
        Me.PanelPinkText.Controls.Add(Me.lbb)
        Me.PanelPinkText.Controls.Add(Me.lba)
        Me.PanelPinkText.Location = New System.Drawing.Point(7, 398)
        Me.PanelPinkText.Name = "PanelPinkText"
        Me.PanelPinkText.Size = New System.Drawing.Size(670, 75)
        Me.PanelPinkText.TabIndex = 18
        '
        'lbb
        '
        Me.lbb.AutoSize = True
        Me.lbb.Location = New System.Drawing.Point(6, 46)
        Me.lbb.Name = "lbb"
        Me.lbb.Size = New System.Drawing.Size(320, 13)
        Me.lbb.TabIndex = 51
        Me.lbb.Text = "I have explained the effects of income support – mortgage interest."
        '
        'lba
        '
        Me.lba.Location = New System.Drawing.Point(6, 10)
        Me.lba.Name = "lba"
        Me.lba.Size = New System.Drawing.Size(659, 36)
        Me.lba.TabIndex = 50
        Me.lba.Text = resources.GetString("lba.Text")
        '
        'GroupInterestOnly
        '
        Me.GroupInterestOnly.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupInterestOnly.Controls.Add(Me.txtInterrestOnly)
        Me.GroupInterestOnly.Controls.Add(Me.optKeepRepayVech)
        Me.GroupInterestOnly.Controls.Add(Me.Label17)
        Me.GroupInterestOnly.Controls.Add(Me.lblRepaymentAmount)
        Me.GroupInterestOnly.Controls.Add(Me.Label11)
        Me.GroupInterestOnly.Controls.Add(Me.Label10)
        Me.GroupInterestOnly.Controls.Add(Me.Label18)
        Me.GroupInterestOnly.Controls.Add(Me.cboRepayVehicle)
        Me.GroupInterestOnly.Location = New System.Drawing.Point(7, 299)
        Me.GroupInterestOnly.Name = "GroupInterestOnly"
        Me.GroupInterestOnly.Size = New System.Drawing.Size(663, 96)
        Me.GroupInterestOnly.TabIndex = 17
        Me.GroupInterestOnly.TabStop = False
        Me.GroupInterestOnly.Text = "Interest Only Details"
        Me.GroupInterestOnly.Visible = False
        '
        'txtInterrestOnly
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.txtInterrestOnly, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.txtInterrestOnly, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.txtInterrestOnly, Nothing)
        Me.txtInterrestOnly.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInterrestOnly.Location = New System.Drawing.Point(174, 13)
        Me.txtInterrestOnly.MaxLength = 9
        Me.txtInterrestOnly.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtInterrestOnly.Name = "txtInterrestOnly"
        Me.txtInterrestOnly.Readonly = False
        Me.txtInterrestOnly.Size = New System.Drawing.Size(88, 20)
        Me.txtInterrestOnly.TabIndex = 0
        Me.txtInterrestOnly.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtInterrestOnly.Value = Nothing
        '
        'optKeepRepayVech
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.optKeepRepayVech, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optKeepRepayVech.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.optKeepRepayVech, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.optKeepRepayVech, Nothing)
        Me.optKeepRepayVech.Location = New System.Drawing.Point(408, 77)
        Me.optKeepRepayVech.Name = "optKeepRepayVech"
        Me.optKeepRepayVech.Size = New System.Drawing.Size(88, 16)
        Me.optKeepRepayVech.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(23, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(208, 16)
        Me.Label17.TabIndex = 25
        Me.Label17.Text = "How do you intend to repay the capital?"
        '
        'lblRepaymentAmount
        '
        Me.lblRepaymentAmount.Location = New System.Drawing.Point(458, 19)
        Me.lblRepaymentAmount.Name = "lblRepaymentAmount"
        Me.lblRepaymentAmount.Size = New System.Drawing.Size(88, 16)
        Me.lblRepaymentAmount.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(282, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(176, 16)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Remaining Capital and Interest "
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(24, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 16)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "How much is interest only?"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(24, 77)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(384, 16)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Do you want to continue using it / them for any new mortgage arrangement?"
        '
        'cboRepayVehicle
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.cboRepayVehicle, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.cboRepayVehicle, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.cboRepayVehicle, Nothing)
        Me.cboRepayVehicle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepayVehicle.Items.AddRange(New Object() {"Endowment", "Pension", "ISA", "Other"})
        Me.cboRepayVehicle.Location = New System.Drawing.Point(231, 42)
        Me.cboRepayVehicle.MaxLength = 50
        Me.cboRepayVehicle.Name = "cboRepayVehicle"
        Me.cboRepayVehicle.Size = New System.Drawing.Size(168, 21)
        Me.cboRepayVehicle.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(4, 146)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(368, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Are there any penalties if you transfer or repay your existing mortgage?"
        '
        'optPenalties
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.optPenalties, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optPenalties.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.optPenalties, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.optPenalties, Nothing)
        Me.optPenalties.Location = New System.Drawing.Point(415, 146)
        Me.optPenalties.Name = "optPenalties"
        Me.optPenalties.Size = New System.Drawing.Size(96, 16)
        Me.optPenalties.TabIndex = 11
        '
        'pnlPenalties
        '
        Me.pnlPenalties.Controls.Add(Me.txtPenaltiesAmount)
        Me.pnlPenalties.Controls.Add(Me.txtPenaltiesAmountLanvalor)
        Me.pnlPenalties.Controls.Add(Me.optPayPenaltiesLanvalor)
        Me.pnlPenalties.Controls.Add(Me.dteERCEndDate)
        Me.pnlPenalties.Controls.Add(Me.optPayPenalties)
        Me.pnlPenalties.Controls.Add(Me.Label22)
        Me.pnlPenalties.Controls.Add(Me.Label21)
        Me.pnlPenalties.Controls.Add(Me.lblERCEndDate)
        Me.pnlPenalties.Location = New System.Drawing.Point(3, 168)
        Me.pnlPenalties.Name = "pnlPenalties"
        Me.pnlPenalties.Size = New System.Drawing.Size(667, 76)
        Me.pnlPenalties.TabIndex = 13
        Me.pnlPenalties.Visible = False
        '
        'txtPenaltiesAmount
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.txtPenaltiesAmount, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.txtPenaltiesAmount, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.txtPenaltiesAmount, Nothing)
        Me.txtPenaltiesAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPenaltiesAmount.Location = New System.Drawing.Point(106, 24)
        Me.txtPenaltiesAmount.MaxLength = 9
        Me.txtPenaltiesAmount.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtPenaltiesAmount.Name = "txtPenaltiesAmount"
        Me.txtPenaltiesAmount.Readonly = False
        Me.txtPenaltiesAmount.Size = New System.Drawing.Size(120, 20)
        Me.txtPenaltiesAmount.TabIndex = 3
        Me.txtPenaltiesAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPenaltiesAmount.Value = Nothing
        '
        'txtPenaltiesAmountLanvalor
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.txtPenaltiesAmountLanvalor, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.txtPenaltiesAmountLanvalor, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.txtPenaltiesAmountLanvalor, Nothing)
        Me.txtPenaltiesAmountLanvalor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPenaltiesAmountLanvalor.Location = New System.Drawing.Point(101, 24)
        Me.txtPenaltiesAmountLanvalor.MaxLength = 9
        Me.txtPenaltiesAmountLanvalor.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtPenaltiesAmountLanvalor.Name = "txtPenaltiesAmountLanvalor"
        Me.txtPenaltiesAmountLanvalor.Readonly = False
        Me.txtPenaltiesAmountLanvalor.Size = New System.Drawing.Size(120, 20)
        Me.txtPenaltiesAmountLanvalor.TabIndex = 2
        Me.txtPenaltiesAmountLanvalor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPenaltiesAmountLanvalor.Value = Nothing
        '
        'optPayPenaltiesLanvalor
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.optPayPenaltiesLanvalor, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optPayPenaltiesLanvalor.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.optPayPenaltiesLanvalor, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.optPayPenaltiesLanvalor, Nothing)
        Me.optPayPenaltiesLanvalor.HideDontKnowOption = False
        Me.optPayPenaltiesLanvalor.Location = New System.Drawing.Point(421, 6)
        Me.optPayPenaltiesLanvalor.Name = "optPayPenaltiesLanvalor"
        Me.optPayPenaltiesLanvalor.Size = New System.Drawing.Size(195, 17)
        Me.optPayPenaltiesLanvalor.TabIndex = 1
        Me.optPayPenaltiesLanvalor.Visible = False
        '
        'dteERCEndDate
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.dteERCEndDate, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.dteERCEndDate.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.dteERCEndDate, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.dteERCEndDate, Nothing)
        Me.dteERCEndDate.DateString = ""
        Me.dteERCEndDate.DisplayTime = False
        Me.dteERCEndDate.DontAllowFutureDates = False
        Me.dteERCEndDate.FutureDate = False
        Me.dteERCEndDate.Location = New System.Drawing.Point(106, 50)
        Me.dteERCEndDate.Name = "dteERCEndDate"
        Me.dteERCEndDate.NotMoreThan12MonthsAgo = False
        Me.dteERCEndDate.Size = New System.Drawing.Size(136, 23)
        Me.dteERCEndDate.TabIndex = 4
        '
        'optPayPenalties
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.optPayPenalties, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optPayPenalties.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.optPayPenalties, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.optPayPenalties, Nothing)
        Me.optPayPenalties.Location = New System.Drawing.Point(412, 5)
        Me.optPayPenalties.Name = "optPayPenalties"
        Me.optPayPenalties.Size = New System.Drawing.Size(88, 16)
        Me.optPayPenalties.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(1, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(358, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Are you prepared to pay these if you transfer/repay your current mortgage?"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(1, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 16)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "How much?"
        '
        'lblERCEndDate
        '
        Me.lblERCEndDate.Location = New System.Drawing.Point(1, 53)
        Me.lblERCEndDate.Name = "lblERCEndDate"
        Me.lblERCEndDate.Size = New System.Drawing.Size(88, 16)
        Me.lblERCEndDate.TabIndex = 1
        Me.lblERCEndDate.Text = "ERC end date"
        '
        'Portable
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.Portable, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.Portable, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.Portable, Nothing)
        Me.Portable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Portable.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.Portable.Location = New System.Drawing.Point(582, 249)
        Me.Portable.Name = "Portable"
        Me.Portable.Size = New System.Drawing.Size(74, 21)
        Me.Portable.TabIndex = 15
        '
        'Holders
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.Holders, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.Holders, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.Holders, Nothing)
        Me.Holders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Holders.Location = New System.Drawing.Point(323, 5)
        Me.Holders.Name = "Holders"
        Me.Holders.Size = New System.Drawing.Size(240, 21)
        Me.Holders.TabIndex = 1
        '
        'RateType
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.RateType, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.RateType, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.RateType, Nothing)
        Me.RateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RateType.Items.AddRange(New Object() {"", "Fixed", "Discount", "Capped", "Tracker", "Variable"})
        Me.RateType.Location = New System.Drawing.Point(112, 101)
        Me.RateType.Name = "RateType"
        Me.RateType.Size = New System.Drawing.Size(112, 21)
        Me.RateType.TabIndex = 9
        '
        'RepaymentType
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.RepaymentType, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.RepaymentType, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.RepaymentType, Nothing)
        Me.RepaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RepaymentType.Items.AddRange(New Object() {"", "Repayment", "Interest only", "Interest only + Investment", "Part and Part"})
        Me.RepaymentType.Location = New System.Drawing.Point(140, 276)
        Me.RepaymentType.Name = "RepaymentType"
        Me.RepaymentType.Size = New System.Drawing.Size(160, 21)
        Me.RepaymentType.TabIndex = 16
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(280, 252)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(289, 13)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "Are your current mortgage terms portable to a new property?"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(281, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 16)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Owner"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 251)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 16)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Property Value / Sale price £ "
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(444, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 16)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "years"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(269, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(167, 16)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "If applicable when does rate end"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(4, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Interest rate type"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 279)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 16)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Repayment method"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(209, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 19)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Monthly Payment £"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Current interest rate %"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(296, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Term remaining"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Amount of Loan outstanding £"
        '
        'cboLender
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.cboLender, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.cboLender, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.cboLender, Nothing)
        Me.cboLender.Location = New System.Drawing.Point(57, 5)
        Me.cboLender.Name = "cboLender"
        Me.cboLender.Size = New System.Drawing.Size(202, 21)
        Me.cboLender.Sorted = True
        Me.cboLender.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Lender"
        '
        'txtAccountNo
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.txtAccountNo, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.txtAccountNo, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.txtAccountNo, Nothing)
        Me.txtAccountNo.Location = New System.Drawing.Point(512, 68)
        Me.txtAccountNo.Name = "txtAccountNo"
        Me.txtAccountNo.Size = New System.Drawing.Size(104, 20)
        Me.txtAccountNo.TabIndex = 8
        Me.txtAccountNo.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(421, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Account Number"
        Me.Label3.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel1.Location = New System.Drawing.Point(5, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(688, 1)
        Me.Panel1.TabIndex = 54
        '
        'cboCurrentMortgage
        '
        Me.mandatoryExtenderCurrentMortgage.SetAlertStyle(Me.cboCurrentMortgage, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderCurrentMortgage.SetClients(Me.cboCurrentMortgage, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.RET})
        Me.mandatoryExtenderCurrentMortgage.SetContainer(Me.cboCurrentMortgage, Nothing)
        Me.cboCurrentMortgage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCurrentMortgage.Location = New System.Drawing.Point(92, 3)
        Me.cboCurrentMortgage.Name = "cboCurrentMortgage"
        Me.cboCurrentMortgage.Size = New System.Drawing.Size(531, 21)
        Me.cboCurrentMortgage.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(1, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 16)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Select Mortgage"
        '
        'btnCreateExistMort
        '
        Me.btnCreateExistMort.Location = New System.Drawing.Point(92, 26)
        Me.btnCreateExistMort.Name = "btnCreateExistMort"
        Me.btnCreateExistMort.Size = New System.Drawing.Size(173, 22)
        Me.btnCreateExistMort.TabIndex = 1
        Me.btnCreateExistMort.Text = "Add another current mortgage"
        Me.btnCreateExistMort.UseVisualStyleBackColor = True
        '
        'AddExistingProductButton
        '
        Me.AddExistingProductButton.Location = New System.Drawing.Point(272, 26)
        Me.AddExistingProductButton.Name = "AddExistingProductButton"
        Me.AddExistingProductButton.Size = New System.Drawing.Size(173, 22)
        Me.AddExistingProductButton.TabIndex = 2
        Me.AddExistingProductButton.Text = "Add existing product"
        Me.AddExistingProductButton.UseVisualStyleBackColor = True
        '
        'RemoveExistingProductButton
        '
        Me.RemoveExistingProductButton.Location = New System.Drawing.Point(451, 26)
        Me.RemoveExistingProductButton.Name = "RemoveExistingProductButton"
        Me.RemoveExistingProductButton.Size = New System.Drawing.Size(173, 22)
        Me.RemoveExistingProductButton.TabIndex = 3
        Me.RemoveExistingProductButton.Text = "Remove existing product"
        Me.RemoveExistingProductButton.UseVisualStyleBackColor = True
        '
        'CurrentMortgage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ExistMortPanel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cboCurrentMortgage)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.RemoveExistingProductButton)
        Me.Controls.Add(Me.AddExistingProductButton)
        Me.Controls.Add(Me.btnCreateExistMort)
        Me.Name = "CurrentMortgage"
        Me.Size = New System.Drawing.Size(695, 537)
        Me.ExistMortPanel.ResumeLayout(False)
        Me.ExistMortPanel.PerformLayout()
        Me.BTLPanel.ResumeLayout(False)
        Me.PanelPinkText.ResumeLayout(False)
        Me.PanelPinkText.PerformLayout()
        Me.GroupInterestOnly.ResumeLayout(False)
        Me.GroupInterestOnly.PerformLayout()
        Me.pnlPenalties.ResumeLayout(False)
        Me.pnlPenalties.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExistMortPanel As System.Windows.Forms.Panel
    Friend WithEvents txtRateEndDate As crm.DateLookup
    Friend WithEvents PanelPinkText As System.Windows.Forms.Panel
    Friend WithEvents lbb As System.Windows.Forms.Label
    Friend WithEvents lba As System.Windows.Forms.Label
    Friend WithEvents GroupInterestOnly As System.Windows.Forms.GroupBox
    Friend WithEvents optKeepRepayVech As crm.OptionYesNo
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblRepaymentAmount As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboRepayVehicle As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents optPenalties As crm.OptionYesNo
    Friend WithEvents pnlPenalties As System.Windows.Forms.Panel
    Friend WithEvents dteERCEndDate As crm.DateLookup
    Friend WithEvents optPayPenalties As crm.OptionYesNo
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblERCEndDate As System.Windows.Forms.Label
    Friend WithEvents Portable As System.Windows.Forms.ComboBox
    Friend WithEvents Holders As System.Windows.Forms.ComboBox
    Friend WithEvents RateType As System.Windows.Forms.ComboBox
    Friend WithEvents RepaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboLender As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboCurrentMortgage As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnCreateExistMort As System.Windows.Forms.Button
    Friend WithEvents mandatoryExtenderCurrentMortgage As crm.MandatoryExtender
    Friend WithEvents optPenaltiesLanvalor As crm.OptionYesNoDontKnow
    Friend WithEvents optPayPenaltiesLanvalor As crm.OptionYesNoDontKnow
    Friend WithEvents txtPenaltiesAmountLanvalor As crm.NumberBox
    Friend WithEvents txtOutstandLoan As crm.NumberBox
    Friend WithEvents txtTerm As crm.NumberBox
    Friend WithEvents txtRate As crm.NumberBox
    Friend WithEvents txtMonthlyPay As crm.NumberBox
    Friend WithEvents txtPrice As crm.NumberBox
    Friend WithEvents txtInterrestOnly As crm.NumberBox
    Friend WithEvents optBuyToLet As crm.OptionYesNo
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BTLPanel As System.Windows.Forms.Panel
    Friend WithEvents txtPenaltiesAmount As crm.NumberBox
    Friend WithEvents AddressDetailsButton As System.Windows.Forms.Button
    Friend WithEvents AddExistingProductButton As System.Windows.Forms.Button
    Friend WithEvents RemoveExistingProductButton As System.Windows.Forms.Button
#End Region
End Class
End Namespace
