Namespace FactFindNew
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Affordability
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If

            'Dispose of the controller
            If disposing AndAlso Not Me.mController Is Nothing Then
                RemoveHandler mController.FieldChange, AddressOf FieldChangeHandler
                Me.mController.Dispose()
            End If

        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.gbxMonthlySummary = New System.Windows.Forms.GroupBox
        Me.txtAgreedBudgetFigure = New crm.NumberBox
        Me.gbxNetDisposableIncome = New System.Windows.Forms.GroupBox
        Me.txtNetDisposableIncome = New crm.NumberBox
        Me.gbxTotalExpenditure = New System.Windows.Forms.GroupBox
        Me.txtTotalExpenditure2 = New crm.NumberBox
        Me.gbxTotalNetIncome = New System.Windows.Forms.GroupBox
        Me.txtTotalNetIncome2 = New crm.NumberBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCalculator = New System.Windows.Forms.Button
        Me.txtLoanAmount = New crm.NumberBox
        Me.txtMortgageRepayment = New crm.NumberBox
        Me.txtLoanTerm = New crm.NumberBox
        Me.txtTotalExpenditure = New crm.NumberBox
        Me.txtOtherRegularCommitments = New crm.NumberBox
        Me.txtExistingProtection = New crm.NumberBox
        Me.txtExistingCommitments = New crm.NumberBox
        Me.txtUtilityCosts = New crm.NumberBox
        Me.txtSubsistenceCosts = New crm.NumberBox
        Me.txtTravelCosts = New crm.NumberBox
        Me.txtNetIncome1 = New crm.NumberBox
        Me.txtTotalNetIncome = New crm.NumberBox
        Me.txtNetIncome2 = New crm.NumberBox
        Me.gbxTools = New System.Windows.Forms.GroupBox
        Me.lnkLenderAffordabilityCalculator = New System.Windows.Forms.LinkLabel
        Me.Label12 = New System.Windows.Forms.Label
        Me.gbxNetMonthlyIncome = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.gbxMonthlyExpenditure = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.gbxNewMortgage = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.MandatoryExtender1 = New crm.MandatoryExtender(Me.components)
        Me.chkReview = New System.Windows.Forms.CheckBox
        Me.gbxMonthlySummary.SuspendLayout()
        Me.gbxNetDisposableIncome.SuspendLayout()
        Me.gbxTotalExpenditure.SuspendLayout()
        Me.gbxTotalNetIncome.SuspendLayout()
        Me.gbxTools.SuspendLayout()
        Me.gbxNetMonthlyIncome.SuspendLayout()
        Me.gbxMonthlyExpenditure.SuspendLayout()
        Me.gbxNewMortgage.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Estimated monthly payment"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Loan amount"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Term"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(135, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Subsistence (food, clothes)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Existing protection policies"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 194)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Other regular major commitments"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Existing commitments"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(205, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Utilities (council tax, water, gas, electricity)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(172, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Travel costs (commuting, car, train)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(623, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Agreed budget figure"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Applicant 2"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Applicant 1"
        '
        'gbxMonthlySummary
        '
        Me.gbxMonthlySummary.Controls.Add(Me.txtAgreedBudgetFigure)
        Me.gbxMonthlySummary.Controls.Add(Me.gbxNetDisposableIncome)
        Me.gbxMonthlySummary.Controls.Add(Me.gbxTotalExpenditure)
        Me.gbxMonthlySummary.Controls.Add(Me.gbxTotalNetIncome)
        Me.gbxMonthlySummary.Controls.Add(Me.Label10)
        Me.gbxMonthlySummary.Controls.Add(Me.Label18)
        Me.gbxMonthlySummary.Controls.Add(Me.Label17)
        Me.gbxMonthlySummary.Location = New System.Drawing.Point(6, 293)
        Me.gbxMonthlySummary.Name = "gbxMonthlySummary"
        Me.gbxMonthlySummary.Size = New System.Drawing.Size(742, 103)
        Me.gbxMonthlySummary.TabIndex = 5
        Me.gbxMonthlySummary.TabStop = False
        Me.gbxMonthlySummary.Text = "Monthly summary"
        '
        'txtAgreedBudgetFigure
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtAgreedBudgetFigure, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtAgreedBudgetFigure, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtAgreedBudgetFigure, Nothing)
        Me.txtAgreedBudgetFigure.ForeColor = System.Drawing.Color.Red
        Me.txtAgreedBudgetFigure.Location = New System.Drawing.Point(643, 50)
        Me.txtAgreedBudgetFigure.MaxLength = 8
        Me.txtAgreedBudgetFigure.Name = "txtAgreedBudgetFigure"
        Me.txtAgreedBudgetFigure.Readonly = False
        Me.txtAgreedBudgetFigure.Size = New System.Drawing.Size(80, 20)
        Me.txtAgreedBudgetFigure.TabIndex = 6
        Me.txtAgreedBudgetFigure.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAgreedBudgetFigure.Value = Nothing
        '
        'gbxNetDisposableIncome
        '
        Me.gbxNetDisposableIncome.Controls.Add(Me.txtNetDisposableIncome)
        Me.gbxNetDisposableIncome.Location = New System.Drawing.Point(427, 31)
        Me.gbxNetDisposableIncome.Name = "gbxNetDisposableIncome"
        Me.gbxNetDisposableIncome.Size = New System.Drawing.Size(136, 51)
        Me.gbxNetDisposableIncome.TabIndex = 4
        Me.gbxNetDisposableIncome.TabStop = False
        Me.gbxNetDisposableIncome.Text = "Net disposable income"
        '
        'txtNetDisposableIncome
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtNetDisposableIncome, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtNetDisposableIncome, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtNetDisposableIncome, Nothing)
        Me.txtNetDisposableIncome.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtNetDisposableIncome.Location = New System.Drawing.Point(15, 19)
        Me.txtNetDisposableIncome.MaxLength = 8
        Me.txtNetDisposableIncome.Name = "txtNetDisposableIncome"
        Me.txtNetDisposableIncome.Readonly = True
        Me.txtNetDisposableIncome.Readonly = True
        Me.txtNetDisposableIncome.Size = New System.Drawing.Size(80, 20)
        Me.txtNetDisposableIncome.TabIndex = 0
        Me.txtNetDisposableIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNetDisposableIncome.Value = Nothing
        '
        'gbxTotalExpenditure
        '
        Me.gbxTotalExpenditure.Controls.Add(Me.txtTotalExpenditure2)
        Me.gbxTotalExpenditure.Location = New System.Drawing.Point(206, 31)
        Me.gbxTotalExpenditure.Name = "gbxTotalExpenditure"
        Me.gbxTotalExpenditure.Size = New System.Drawing.Size(116, 51)
        Me.gbxTotalExpenditure.TabIndex = 2
        Me.gbxTotalExpenditure.TabStop = False
        Me.gbxTotalExpenditure.Text = "Total expenditure"
        '
        'txtTotalExpenditure2
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtTotalExpenditure2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtTotalExpenditure2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtTotalExpenditure2, Nothing)
        Me.txtTotalExpenditure2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtTotalExpenditure2.Location = New System.Drawing.Point(15, 19)
        Me.txtTotalExpenditure2.MaxLength = 8
        Me.txtTotalExpenditure2.Name = "txtTotalExpenditure2"
        Me.txtTotalExpenditure2.Readonly = True
        Me.txtTotalExpenditure2.Readonly = True
        Me.txtTotalExpenditure2.Size = New System.Drawing.Size(80, 20)
        Me.txtTotalExpenditure2.TabIndex = 23
        Me.txtTotalExpenditure2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTotalExpenditure2, "The total monthly expenditure plus the estimated mortgage payment")
        Me.txtTotalExpenditure2.Value = Nothing
        '
        'gbxTotalNetIncome
        '
        Me.gbxTotalNetIncome.Controls.Add(Me.txtTotalNetIncome2)
        Me.gbxTotalNetIncome.Location = New System.Drawing.Point(10, 31)
        Me.gbxTotalNetIncome.Name = "gbxTotalNetIncome"
        Me.gbxTotalNetIncome.Size = New System.Drawing.Size(118, 51)
        Me.gbxTotalNetIncome.TabIndex = 0
        Me.gbxTotalNetIncome.TabStop = False
        Me.gbxTotalNetIncome.Text = "Total net income"
        '
        'txtTotalNetIncome2
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtTotalNetIncome2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtTotalNetIncome2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtTotalNetIncome2, Nothing)
        Me.txtTotalNetIncome2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtTotalNetIncome2.Location = New System.Drawing.Point(14, 19)
        Me.txtTotalNetIncome2.MaxLength = 8
        Me.txtTotalNetIncome2.Name = "txtTotalNetIncome2"
        Me.txtTotalNetIncome2.Readonly = True
        Me.txtTotalNetIncome2.Readonly = True
        Me.txtTotalNetIncome2.Size = New System.Drawing.Size(80, 20)
        Me.txtTotalNetIncome2.TabIndex = 0
        Me.txtTotalNetIncome2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTotalNetIncome2, "The sum of the net monthly income of both applicants" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(copied from above)." & _
                "")
        Me.txtTotalNetIncome2.Value = Nothing
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(355, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 31)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "="
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(154, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 31)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "-"
        '
        'btnCalculator
        '
        Me.btnCalculator.Location = New System.Drawing.Point(65, 56)
        Me.btnCalculator.Name = "btnCalculator"
        Me.btnCalculator.Size = New System.Drawing.Size(75, 23)
        Me.btnCalculator.TabIndex = 1
        Me.btnCalculator.Text = "Calculator"
        Me.ToolTip1.SetToolTip(Me.btnCalculator, "Display the Windows calculator")
        Me.btnCalculator.UseVisualStyleBackColor = True
        '
        'txtLoanAmount
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtLoanAmount, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtLoanAmount, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtLoanAmount, Nothing)
        Me.txtLoanAmount.ForeColor = System.Drawing.Color.Red
        Me.txtLoanAmount.Location = New System.Drawing.Point(81, 27)
        Me.txtLoanAmount.MaxLength = 8
        Me.txtLoanAmount.Name = "txtLoanAmount"
        Me.txtLoanAmount.Readonly = False
        Me.txtLoanAmount.Size = New System.Drawing.Size(80, 20)
        Me.txtLoanAmount.TabIndex = 1
        Me.txtLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLoanAmount, "This is the loan amount figure, taken from the New Mortgage tab." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The same value ca" & _
                "n be edited from either screen/tab.")
        Me.txtLoanAmount.Value = Nothing
        '
        'txtMortgageRepayment
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtMortgageRepayment, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtMortgageRepayment, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtMortgageRepayment, Nothing)
        Me.txtMortgageRepayment.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtMortgageRepayment.Location = New System.Drawing.Point(81, 131)
        Me.txtMortgageRepayment.MaxLength = 8
        Me.txtMortgageRepayment.Name = "txtMortgageRepayment"
        Me.txtMortgageRepayment.Readonly = True
        Me.txtMortgageRepayment.Readonly = True
        Me.txtMortgageRepayment.Size = New System.Drawing.Size(80, 20)
        Me.txtMortgageRepayment.TabIndex = 6
        Me.txtMortgageRepayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtMortgageRepayment, "CAUTION: This is an estimate only!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "See Setup/General/General/Monthly Mortg" & _
                "age Costs.")
        Me.txtMortgageRepayment.Value = Nothing
        '
        'txtLoanTerm
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtLoanTerm, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtLoanTerm, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtLoanTerm, Nothing)
        Me.txtLoanTerm.ForeColor = System.Drawing.Color.Red
        Me.txtLoanTerm.Location = New System.Drawing.Point(81, 59)
        Me.txtLoanTerm.MaxLength = 2
        Me.txtLoanTerm.Name = "txtLoanTerm"
        Me.txtLoanTerm.Readonly = False
        Me.txtLoanTerm.Size = New System.Drawing.Size(32, 20)
        Me.txtLoanTerm.TabIndex = 3
        Me.txtLoanTerm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLoanTerm, "This is the term figure, taken from the New Mortgage tab." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The same value can be" & _
                " edited from either screen/tab.")
        Me.txtLoanTerm.Value = Nothing
        '
        'txtTotalExpenditure
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtTotalExpenditure, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtTotalExpenditure, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtTotalExpenditure, Nothing)
        Me.txtTotalExpenditure.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtTotalExpenditure.Location = New System.Drawing.Point(244, 233)
        Me.txtTotalExpenditure.MaxLength = 8
        Me.txtTotalExpenditure.Name = "txtTotalExpenditure"
        Me.txtTotalExpenditure.Readonly = True
        Me.txtTotalExpenditure.Readonly = True
        Me.txtTotalExpenditure.Size = New System.Drawing.Size(80, 20)
        Me.txtTotalExpenditure.TabIndex = 14
        Me.txtTotalExpenditure.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTotalExpenditure, "The sum of the monthly expenditure above.")
        Me.txtTotalExpenditure.Value = Nothing
        '
        'txtOtherRegularCommitments
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtOtherRegularCommitments, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtOtherRegularCommitments, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtOtherRegularCommitments, Nothing)
        Me.txtOtherRegularCommitments.ForeColor = System.Drawing.Color.Red
        Me.txtOtherRegularCommitments.Location = New System.Drawing.Point(244, 191)
        Me.txtOtherRegularCommitments.MaxLength = 8
        Me.txtOtherRegularCommitments.Name = "txtOtherRegularCommitments"
        Me.txtOtherRegularCommitments.Readonly = False
        Me.txtOtherRegularCommitments.Size = New System.Drawing.Size(80, 20)
        Me.txtOtherRegularCommitments.TabIndex = 11
        Me.txtOtherRegularCommitments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtOtherRegularCommitments, "Enter a total monthly figure for any other regular outgoings." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "E.g. Club m" & _
                "embership fees.")
        Me.txtOtherRegularCommitments.Value = Nothing
        '
        'txtExistingProtection
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtExistingProtection, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtExistingProtection, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtExistingProtection, Nothing)
        Me.txtExistingProtection.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtExistingProtection.Location = New System.Drawing.Point(244, 159)
        Me.txtExistingProtection.MaxLength = 8
        Me.txtExistingProtection.Name = "txtExistingProtection"
        Me.txtExistingProtection.Readonly = True
        Me.txtExistingProtection.Readonly = True
        Me.txtExistingProtection.Size = New System.Drawing.Size(80, 20)
        Me.txtExistingProtection.TabIndex = 9
        Me.txtExistingProtection.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtExistingProtection, "This value is derived by summing any existing plans" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "entered from the Existin" & _
                "g Plans screen/tab.")
        Me.txtExistingProtection.Value = Nothing
        '
        'txtExistingCommitments
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtExistingCommitments, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtExistingCommitments, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtExistingCommitments, Nothing)
        Me.txtExistingCommitments.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtExistingCommitments.Location = New System.Drawing.Point(244, 31)
        Me.txtExistingCommitments.MaxLength = 8
        Me.txtExistingCommitments.Name = "txtExistingCommitments"
        Me.txtExistingCommitments.Readonly = True
        Me.txtExistingCommitments.Readonly = True
        Me.txtExistingCommitments.Size = New System.Drawing.Size(80, 20)
        Me.txtExistingCommitments.TabIndex = 1
        Me.txtExistingCommitments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtExistingCommitments, "This value is derived by summing any existing commitments" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "entered from the Fi" & _
                "nancials screen/tab.")
        Me.txtExistingCommitments.Value = Nothing
        '
        'txtUtilityCosts
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtUtilityCosts, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtUtilityCosts, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtUtilityCosts, Nothing)
        Me.txtUtilityCosts.ForeColor = System.Drawing.Color.Red
        Me.txtUtilityCosts.Location = New System.Drawing.Point(244, 63)
        Me.txtUtilityCosts.MaxLength = 8
        Me.txtUtilityCosts.Name = "txtUtilityCosts"
        Me.txtUtilityCosts.Readonly = False
        Me.txtUtilityCosts.Size = New System.Drawing.Size(80, 20)
        Me.txtUtilityCosts.TabIndex = 3
        Me.txtUtilityCosts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtUtilityCosts, "Enter a figure for typical total monthly utility bills.")
        Me.txtUtilityCosts.Value = Nothing
        '
        'txtSubsistenceCosts
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtSubsistenceCosts, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtSubsistenceCosts, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtSubsistenceCosts, Nothing)
        Me.txtSubsistenceCosts.ForeColor = System.Drawing.Color.Red
        Me.txtSubsistenceCosts.Location = New System.Drawing.Point(244, 127)
        Me.txtSubsistenceCosts.MaxLength = 8
        Me.txtSubsistenceCosts.Name = "txtSubsistenceCosts"
        Me.txtSubsistenceCosts.Readonly = False
        Me.txtSubsistenceCosts.Size = New System.Drawing.Size(80, 20)
        Me.txtSubsistenceCosts.TabIndex = 7
        Me.txtSubsistenceCosts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSubsistenceCosts, "Enter a figure for typical monthly expenditure on food and clothing.")
        Me.txtSubsistenceCosts.Value = Nothing
        '
        'txtTravelCosts
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtTravelCosts, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtTravelCosts, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtTravelCosts, Nothing)
        Me.txtTravelCosts.ForeColor = System.Drawing.Color.Red
        Me.txtTravelCosts.Location = New System.Drawing.Point(244, 95)
        Me.txtTravelCosts.MaxLength = 8
        Me.txtTravelCosts.Name = "txtTravelCosts"
        Me.txtTravelCosts.Readonly = False
        Me.txtTravelCosts.Size = New System.Drawing.Size(80, 20)
        Me.txtTravelCosts.TabIndex = 5
        Me.txtTravelCosts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTravelCosts, "Enter a figure for typical monthly travel costs." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Include all modes of trans" & _
                "port.")
        Me.txtTravelCosts.Value = Nothing
        '
        'txtNetIncome1
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtNetIncome1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtNetIncome1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtNetIncome1, Nothing)
        Me.txtNetIncome1.ForeColor = System.Drawing.Color.Red
        Me.txtNetIncome1.Location = New System.Drawing.Point(83, 29)
        Me.txtNetIncome1.MaxLength = 8
        Me.txtNetIncome1.Name = "txtNetIncome1"
        Me.txtNetIncome1.Readonly = False
        Me.txtNetIncome1.Size = New System.Drawing.Size(80, 20)
        Me.txtNetIncome1.TabIndex = 1
        Me.txtNetIncome1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtNetIncome1, "This is the net monthly take-home figure, taken from the Financials screen/tab." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "The same value can be edited from either screen.")
        Me.txtNetIncome1.Value = Nothing
        '
        'txtTotalNetIncome
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtTotalNetIncome, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtTotalNetIncome, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtTotalNetIncome, Nothing)
        Me.txtTotalNetIncome.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtTotalNetIncome.Location = New System.Drawing.Point(83, 100)
        Me.txtTotalNetIncome.MaxLength = 8
        Me.txtTotalNetIncome.Name = "txtTotalNetIncome"
        Me.txtTotalNetIncome.Readonly = True
        Me.txtTotalNetIncome.Readonly = True
        Me.txtTotalNetIncome.Size = New System.Drawing.Size(80, 20)
        Me.txtTotalNetIncome.TabIndex = 6
        Me.txtTotalNetIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTotalNetIncome, "The sum of the net monthly income of both applicants (above).")
        Me.txtTotalNetIncome.Value = Nothing
        '
        'txtNetIncome2
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtNetIncome2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtNetIncome2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.txtNetIncome2, Nothing)
        Me.txtNetIncome2.ForeColor = System.Drawing.Color.Red
        Me.txtNetIncome2.Location = New System.Drawing.Point(83, 61)
        Me.txtNetIncome2.MaxLength = 8
        Me.txtNetIncome2.Name = "txtNetIncome2"
        Me.txtNetIncome2.Readonly = False
        Me.txtNetIncome2.Size = New System.Drawing.Size(80, 20)
        Me.txtNetIncome2.TabIndex = 3
        Me.txtNetIncome2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtNetIncome2, "This is the net monthly take-home figure, taken from the Financials screen/tab." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "The same value can be edited from either screen.")
        Me.txtNetIncome2.Value = Nothing
        '
        'gbxTools
        '
        Me.gbxTools.Controls.Add(Me.btnCalculator)
        Me.gbxTools.Controls.Add(Me.lnkLenderAffordabilityCalculator)
        Me.gbxTools.Location = New System.Drawing.Point(6, 180)
        Me.gbxTools.Name = "gbxTools"
        Me.gbxTools.Size = New System.Drawing.Size(184, 104)
        Me.gbxTools.TabIndex = 2
        Me.gbxTools.TabStop = False
        Me.gbxTools.Text = "Tools"
        '
        'lnkLenderAffordabilityCalculator
        '
        Me.lnkLenderAffordabilityCalculator.AutoSize = True
        Me.lnkLenderAffordabilityCalculator.Location = New System.Drawing.Point(21, 27)
        Me.lnkLenderAffordabilityCalculator.Name = "lnkLenderAffordabilityCalculator"
        Me.lnkLenderAffordabilityCalculator.Size = New System.Drawing.Size(145, 13)
        Me.lnkLenderAffordabilityCalculator.TabIndex = 0
        Me.lnkLenderAffordabilityCalculator.TabStop = True
        Me.lnkLenderAffordabilityCalculator.Text = "Lender affordability calculator"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 103)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Total"
        '
        'gbxNetMonthlyIncome
        '
        Me.gbxNetMonthlyIncome.Controls.Add(Me.Label15)
        Me.gbxNetMonthlyIncome.Controls.Add(Me.txtNetIncome1)
        Me.gbxNetMonthlyIncome.Controls.Add(Me.Label14)
        Me.gbxNetMonthlyIncome.Controls.Add(Me.txtTotalNetIncome)
        Me.gbxNetMonthlyIncome.Controls.Add(Me.Label13)
        Me.gbxNetMonthlyIncome.Controls.Add(Me.txtNetIncome2)
        Me.gbxNetMonthlyIncome.Controls.Add(Me.Label12)
        Me.gbxNetMonthlyIncome.Location = New System.Drawing.Point(6, 21)
        Me.gbxNetMonthlyIncome.Name = "gbxNetMonthlyIncome"
        Me.gbxNetMonthlyIncome.Size = New System.Drawing.Size(184, 132)
        Me.gbxNetMonthlyIncome.TabIndex = 1
        Me.gbxNetMonthlyIncome.TabStop = False
        Me.gbxNetMonthlyIncome.Text = "Net monthly income"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label15.Location = New System.Drawing.Point(6, 90)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(163, 1)
        Me.Label15.TabIndex = 4
        '
        'gbxMonthlyExpenditure
        '
        Me.gbxMonthlyExpenditure.Controls.Add(Me.Label16)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.txtTotalExpenditure)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.Label11)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.Label7)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.Label4)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.Label5)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.Label6)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.txtOtherRegularCommitments)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.Label8)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.txtExistingProtection)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.Label9)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.txtExistingCommitments)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.txtUtilityCosts)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.txtSubsistenceCosts)
        Me.gbxMonthlyExpenditure.Controls.Add(Me.txtTravelCosts)
        Me.gbxMonthlyExpenditure.Location = New System.Drawing.Point(203, 21)
        Me.gbxMonthlyExpenditure.Name = "gbxMonthlyExpenditure"
        Me.gbxMonthlyExpenditure.Size = New System.Drawing.Size(349, 263)
        Me.gbxMonthlyExpenditure.TabIndex = 3
        Me.gbxMonthlyExpenditure.TabStop = False
        Me.gbxMonthlyExpenditure.Text = "Monthly expenditure"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label16.Location = New System.Drawing.Point(7, 220)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(323, 1)
        Me.Label16.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 233)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Total"
        '
        'gbxNewMortgage
        '
        Me.gbxNewMortgage.Controls.Add(Me.Label19)
        Me.gbxNewMortgage.Controls.Add(Me.txtLoanAmount)
        Me.gbxNewMortgage.Controls.Add(Me.Label1)
        Me.gbxNewMortgage.Controls.Add(Me.Label2)
        Me.gbxNewMortgage.Controls.Add(Me.txtMortgageRepayment)
        Me.gbxNewMortgage.Controls.Add(Me.Label3)
        Me.gbxNewMortgage.Controls.Add(Me.txtLoanTerm)
        Me.gbxNewMortgage.Location = New System.Drawing.Point(565, 21)
        Me.gbxNewMortgage.Name = "gbxNewMortgage"
        Me.gbxNewMortgage.Size = New System.Drawing.Size(183, 163)
        Me.gbxNewMortgage.TabIndex = 4
        Me.gbxNewMortgage.TabStop = False
        Me.gbxNewMortgage.Text = "New mortgage"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label19.Location = New System.Drawing.Point(10, 93)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(158, 1)
        Me.Label19.TabIndex = 4
        '
        'chkReview
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.chkReview, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.chkReview.AutoSize = True
        Me.MandatoryExtender1.SetClients(Me.chkReview, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.MandatoryExtender1.SetContainer(Me.chkReview, Nothing)
        Me.chkReview.Enabled = False
        Me.chkReview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReview.ForeColor = System.Drawing.Color.Red
        Me.chkReview.Location = New System.Drawing.Point(0, 0)
        Me.chkReview.Name = "chkReview"
        Me.chkReview.Size = New System.Drawing.Size(202, 17)
        Me.chkReview.TabIndex = 0
        Me.chkReview.Text = "Fact Find details fully reviewed"
        Me.chkReview.UseVisualStyleBackColor = True
        Me.chkReview.Visible = False
        '
        'Affordability
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkReview)
        Me.Controls.Add(Me.gbxNewMortgage)
        Me.Controls.Add(Me.gbxMonthlyExpenditure)
        Me.Controls.Add(Me.gbxNetMonthlyIncome)
        Me.Controls.Add(Me.gbxTools)
        Me.Controls.Add(Me.gbxMonthlySummary)
        Me.Name = "Affordability"
        Me.Size = New System.Drawing.Size(758, 410)
        Me.gbxMonthlySummary.ResumeLayout(False)
        Me.gbxMonthlySummary.PerformLayout()
        Me.gbxNetDisposableIncome.ResumeLayout(False)
        Me.gbxNetDisposableIncome.PerformLayout()
        Me.gbxTotalExpenditure.ResumeLayout(False)
        Me.gbxTotalExpenditure.PerformLayout()
        Me.gbxTotalNetIncome.ResumeLayout(False)
        Me.gbxTotalNetIncome.PerformLayout()
        Me.gbxTools.ResumeLayout(False)
        Me.gbxTools.PerformLayout()
        Me.gbxNetMonthlyIncome.ResumeLayout(False)
        Me.gbxNetMonthlyIncome.PerformLayout()
        Me.gbxMonthlyExpenditure.ResumeLayout(False)
        Me.gbxMonthlyExpenditure.PerformLayout()
        Me.gbxNewMortgage.ResumeLayout(False)
        Me.gbxNewMortgage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLoanAmount As crm.NumberBox
    Friend WithEvents txtLoanTerm As crm.NumberBox
    Friend WithEvents txtNetIncome2 As crm.NumberBox
    Friend WithEvents txtNetIncome1 As crm.NumberBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtExistingProtection As crm.NumberBox
    Friend WithEvents txtSubsistenceCosts As crm.NumberBox
    Friend WithEvents txtTravelCosts As crm.NumberBox
    Friend WithEvents txtUtilityCosts As crm.NumberBox
    Friend WithEvents txtExistingCommitments As crm.NumberBox
    Friend WithEvents txtMortgageRepayment As crm.NumberBox
    Friend WithEvents txtTotalNetIncome As crm.NumberBox
    Friend WithEvents txtOtherRegularCommitments As crm.NumberBox
    Friend WithEvents gbxMonthlySummary As System.Windows.Forms.GroupBox
    Friend WithEvents gbxNetDisposableIncome As System.Windows.Forms.GroupBox
    Friend WithEvents gbxTotalExpenditure As System.Windows.Forms.GroupBox
    Friend WithEvents gbxTotalNetIncome As System.Windows.Forms.GroupBox
    Friend WithEvents txtAgreedBudgetFigure As crm.NumberBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtNetDisposableIncome As crm.NumberBox
    Friend WithEvents txtTotalExpenditure As crm.NumberBox
    Friend WithEvents txtTotalNetIncome2 As crm.NumberBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents gbxTools As System.Windows.Forms.GroupBox
    Friend WithEvents btnCalculator As System.Windows.Forms.Button
    Friend WithEvents lnkLenderAffordabilityCalculator As System.Windows.Forms.LinkLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents gbxNetMonthlyIncome As System.Windows.Forms.GroupBox
    Friend WithEvents gbxMonthlyExpenditure As System.Windows.Forms.GroupBox
    Friend WithEvents gbxNewMortgage As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalExpenditure2 As crm.NumberBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkReview As System.Windows.Forms.CheckBox
    Friend WithEvents MandatoryExtender1 As crm.MandatoryExtender

End Class
End Namespace
