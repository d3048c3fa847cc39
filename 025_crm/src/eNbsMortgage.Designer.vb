<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eNbsMortgage
    Inherits System.Windows.Forms.UserControl

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblNumberBoxLoanAmount As System.Windows.Forms.Label
    Friend WithEvents NumberBoxLoanAmount As crm.NumberBox
    Friend WithEvents lblNumberBoxMortgageTerm As System.Windows.Forms.Label
    Friend WithEvents NumberBoxMortgageTerm As crm.NumberBox
    Friend WithEvents lblNumberBoxProcFee As System.Windows.Forms.Label
    Friend WithEvents NumberBoxProcFee As crm.NumberBox
    Friend WithEvents lblNumberBoxClientFee As System.Windows.Forms.Label
    Friend WithEvents NumberBoxClientFee As crm.NumberBox
    Friend WithEvents lblComboBoxBasisOfAdvice As System.Windows.Forms.Label
    Friend WithEvents ComboBoxBasisOfAdvice As System.Windows.Forms.ComboBox
    Friend WithEvents lblOptionYesNoSelfCertification As System.Windows.Forms.Label
    Friend WithEvents OptionYesNoSelfCertification As crm.OptionYesNo
    Friend WithEvents lblOptionYesNoLTV As System.Windows.Forms.Label
    Friend WithEvents OptionYesNoLTV As crm.OptionYesNo
    Friend WithEvents lblOptionYesNoForeignCurrencyLoan As System.Windows.Forms.Label
    Friend WithEvents OptionYesNoForeignCurrencyLoan As crm.OptionYesNo
    Friend WithEvents lblOptionYesNoConsolidateExistDebt As System.Windows.Forms.Label
    Friend WithEvents OptionYesNoConsolidateExistDebt As crm.OptionYesNo
    Friend WithEvents lblOptionYesNoRTB As System.Windows.Forms.Label
    Friend WithEvents OptionYesNoRTB As crm.OptionYesNo
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNumberBoxLoanAmount = New System.Windows.Forms.Label
        Me.NumberBoxLoanAmount = New crm.NumberBox
        Me.lblNumberBoxMortgageTerm = New System.Windows.Forms.Label
        Me.NumberBoxMortgageTerm = New crm.NumberBox
        Me.lblNumberBoxProcFee = New System.Windows.Forms.Label
        Me.NumberBoxProcFee = New crm.NumberBox
        Me.lblNumberBoxClientFee = New System.Windows.Forms.Label
        Me.NumberBoxClientFee = New crm.NumberBox
        Me.lblComboBoxBasisOfAdvice = New System.Windows.Forms.Label
        Me.ComboBoxBasisOfAdvice = New System.Windows.Forms.ComboBox
        Me.lblOptionYesNoSelfCertification = New System.Windows.Forms.Label
        Me.OptionYesNoSelfCertification = New crm.OptionYesNo
        Me.lblOptionYesNoLTV = New System.Windows.Forms.Label
        Me.OptionYesNoLTV = New crm.OptionYesNo
        Me.lblOptionYesNoForeignCurrencyLoan = New System.Windows.Forms.Label
        Me.OptionYesNoForeignCurrencyLoan = New crm.OptionYesNo
        Me.lblOptionYesNoConsolidateExistDebt = New System.Windows.Forms.Label
        Me.OptionYesNoConsolidateExistDebt = New crm.OptionYesNo
        Me.lblOptionYesNoRTB = New System.Windows.Forms.Label
        Me.OptionYesNoRTB = New crm.OptionYesNo
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider
        Me.SuspendLayout()
        '
        'lblNumberBoxLoanAmount
        '
        Me.lblNumberBoxLoanAmount.Location = New System.Drawing.Point(8, 11)
        Me.lblNumberBoxLoanAmount.Name = "lblNumberBoxLoanAmount"
        Me.lblNumberBoxLoanAmount.Size = New System.Drawing.Size(144, 16)
        Me.lblNumberBoxLoanAmount.TabIndex = 0
        Me.lblNumberBoxLoanAmount.Text = "Loan amount"
        '
        'NumberBoxLoanAmount
        '
        Me.NumberBoxLoanAmount.Location = New System.Drawing.Point(160, 8)
        Me.NumberBoxLoanAmount.Name = "NumberBoxLoanAmount"
        Me.NumberBoxLoanAmount.Size = New System.Drawing.Size(110, 20)
        Me.NumberBoxLoanAmount.TabIndex = 1
        '
        'lblNumberBoxMortgageTerm
        '
        Me.lblNumberBoxMortgageTerm.Location = New System.Drawing.Point(8, 37)
        Me.lblNumberBoxMortgageTerm.Name = "lblNumberBoxMortgageTerm"
        Me.lblNumberBoxMortgageTerm.Size = New System.Drawing.Size(144, 16)
        Me.lblNumberBoxMortgageTerm.TabIndex = 2
        Me.lblNumberBoxMortgageTerm.Text = "Term (years)"
        '
        'NumberBoxMortgageTerm
        '
        Me.NumberBoxMortgageTerm.Location = New System.Drawing.Point(160, 34)
        Me.NumberBoxMortgageTerm.Name = "NumberBoxMortgageTerm"
        Me.NumberBoxMortgageTerm.Size = New System.Drawing.Size(60, 20)
        Me.NumberBoxMortgageTerm.TabIndex = 3
        Me.NumberBoxMortgageTerm.DecimalPlaces = 0
        '
        'lblNumberBoxProcFee
        '
        Me.lblNumberBoxProcFee.Location = New System.Drawing.Point(8, 63)
        Me.lblNumberBoxProcFee.Name = "lblNumberBoxProcFee"
        Me.lblNumberBoxProcFee.Size = New System.Drawing.Size(144, 16)
        Me.lblNumberBoxProcFee.TabIndex = 4
        Me.lblNumberBoxProcFee.Text = "Procuration fee"
        '
        'NumberBoxProcFee
        '
        Me.NumberBoxProcFee.Location = New System.Drawing.Point(160, 60)
        Me.NumberBoxProcFee.Name = "NumberBoxProcFee"
        Me.NumberBoxProcFee.Size = New System.Drawing.Size(110, 20)
        Me.NumberBoxProcFee.TabIndex = 5
        '
        'lblNumberBoxClientFee
        '
        Me.lblNumberBoxClientFee.Location = New System.Drawing.Point(8, 89)
        Me.lblNumberBoxClientFee.Name = "lblNumberBoxClientFee"
        Me.lblNumberBoxClientFee.Size = New System.Drawing.Size(144, 16)
        Me.lblNumberBoxClientFee.TabIndex = 6
        Me.lblNumberBoxClientFee.Text = "Client fee"
        '
        'NumberBoxClientFee
        '
        Me.NumberBoxClientFee.Location = New System.Drawing.Point(160, 86)
        Me.NumberBoxClientFee.Name = "NumberBoxClientFee"
        Me.NumberBoxClientFee.Size = New System.Drawing.Size(110, 20)
        Me.NumberBoxClientFee.TabIndex = 7
        '
        'lblComboBoxBasisOfAdvice
        '
        Me.lblComboBoxBasisOfAdvice.Location = New System.Drawing.Point(8, 115)
        Me.lblComboBoxBasisOfAdvice.Name = "lblComboBoxBasisOfAdvice"
        Me.lblComboBoxBasisOfAdvice.Size = New System.Drawing.Size(144, 16)
        Me.lblComboBoxBasisOfAdvice.TabIndex = 8
        Me.lblComboBoxBasisOfAdvice.Text = "Basis of advice"
        '
        'ComboBoxBasisOfAdvice
        '
        Me.ComboBoxBasisOfAdvice.Location = New System.Drawing.Point(160, 112)
        Me.ComboBoxBasisOfAdvice.Name = "ComboBoxBasisOfAdvice"
        Me.ComboBoxBasisOfAdvice.Size = New System.Drawing.Size(150, 21)
        Me.ComboBoxBasisOfAdvice.TabIndex = 9
        Me.ComboBoxBasisOfAdvice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBasisOfAdvice.Items.AddRange(New Object() {"", "Advised", "Non Advised"})
        '
        'lblOptionYesNoSelfCertification
        '
        Me.lblOptionYesNoSelfCertification.Location = New System.Drawing.Point(8, 143)
        Me.lblOptionYesNoSelfCertification.Name = "lblOptionYesNoSelfCertification"
        Me.lblOptionYesNoSelfCertification.Size = New System.Drawing.Size(144, 16)
        Me.lblOptionYesNoSelfCertification.TabIndex = 10
        Me.lblOptionYesNoSelfCertification.Text = "Self certification"
        '
        'OptionYesNoSelfCertification
        '
        Me.OptionYesNoSelfCertification.Location = New System.Drawing.Point(160, 140)
        Me.OptionYesNoSelfCertification.Name = "OptionYesNoSelfCertification"
        Me.OptionYesNoSelfCertification.Size = New System.Drawing.Size(120, 20)
        Me.OptionYesNoSelfCertification.TabIndex = 11
        '
        'lblOptionYesNoLTV
        '
        Me.lblOptionYesNoLTV.Location = New System.Drawing.Point(8, 169)
        Me.lblOptionYesNoLTV.Name = "lblOptionYesNoLTV"
        Me.lblOptionYesNoLTV.Size = New System.Drawing.Size(144, 16)
        Me.lblOptionYesNoLTV.TabIndex = 12
        Me.lblOptionYesNoLTV.Text = "High loan to value"
        '
        'OptionYesNoLTV
        '
        Me.OptionYesNoLTV.Location = New System.Drawing.Point(160, 166)
        Me.OptionYesNoLTV.Name = "OptionYesNoLTV"
        Me.OptionYesNoLTV.Size = New System.Drawing.Size(120, 20)
        Me.OptionYesNoLTV.TabIndex = 13
        '
        'lblOptionYesNoForeignCurrencyLoan
        '
        Me.lblOptionYesNoForeignCurrencyLoan.Location = New System.Drawing.Point(8, 195)
        Me.lblOptionYesNoForeignCurrencyLoan.Name = "lblOptionYesNoForeignCurrencyLoan"
        Me.lblOptionYesNoForeignCurrencyLoan.Size = New System.Drawing.Size(144, 16)
        Me.lblOptionYesNoForeignCurrencyLoan.TabIndex = 14
        Me.lblOptionYesNoForeignCurrencyLoan.Text = "Foreign currency loan"
        '
        'OptionYesNoForeignCurrencyLoan
        '
        Me.OptionYesNoForeignCurrencyLoan.Location = New System.Drawing.Point(160, 192)
        Me.OptionYesNoForeignCurrencyLoan.Name = "OptionYesNoForeignCurrencyLoan"
        Me.OptionYesNoForeignCurrencyLoan.Size = New System.Drawing.Size(120, 20)
        Me.OptionYesNoForeignCurrencyLoan.TabIndex = 15
        '
        'lblOptionYesNoConsolidateExistDebt
        '
        Me.lblOptionYesNoConsolidateExistDebt.Location = New System.Drawing.Point(8, 221)
        Me.lblOptionYesNoConsolidateExistDebt.Name = "lblOptionYesNoConsolidateExistDebt"
        Me.lblOptionYesNoConsolidateExistDebt.Size = New System.Drawing.Size(144, 16)
        Me.lblOptionYesNoConsolidateExistDebt.TabIndex = 16
        Me.lblOptionYesNoConsolidateExistDebt.Text = "Consolidating debt"
        '
        'OptionYesNoConsolidateExistDebt
        '
        Me.OptionYesNoConsolidateExistDebt.Location = New System.Drawing.Point(160, 218)
        Me.OptionYesNoConsolidateExistDebt.Name = "OptionYesNoConsolidateExistDebt"
        Me.OptionYesNoConsolidateExistDebt.Size = New System.Drawing.Size(120, 20)
        Me.OptionYesNoConsolidateExistDebt.TabIndex = 17
        '
        'lblOptionYesNoRTB
        '
        Me.lblOptionYesNoRTB.Location = New System.Drawing.Point(8, 247)
        Me.lblOptionYesNoRTB.Name = "lblOptionYesNoRTB"
        Me.lblOptionYesNoRTB.Size = New System.Drawing.Size(144, 16)
        Me.lblOptionYesNoRTB.TabIndex = 18
        Me.lblOptionYesNoRTB.Text = "Right to buy"
        '
        'OptionYesNoRTB
        '
        Me.OptionYesNoRTB.Location = New System.Drawing.Point(160, 244)
        Me.OptionYesNoRTB.Name = "OptionYesNoRTB"
        Me.OptionYesNoRTB.Size = New System.Drawing.Size(120, 20)
        Me.OptionYesNoRTB.TabIndex = 19
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'eNbsMortgage
        '
        Me.Controls.Add(Me.OptionYesNoRTB)
        Me.Controls.Add(Me.lblOptionYesNoRTB)
        Me.Controls.Add(Me.OptionYesNoConsolidateExistDebt)
        Me.Controls.Add(Me.lblOptionYesNoConsolidateExistDebt)
        Me.Controls.Add(Me.OptionYesNoForeignCurrencyLoan)
        Me.Controls.Add(Me.lblOptionYesNoForeignCurrencyLoan)
        Me.Controls.Add(Me.OptionYesNoLTV)
        Me.Controls.Add(Me.lblOptionYesNoLTV)
        Me.Controls.Add(Me.OptionYesNoSelfCertification)
        Me.Controls.Add(Me.lblOptionYesNoSelfCertification)
        Me.Controls.Add(Me.ComboBoxBasisOfAdvice)
        Me.Controls.Add(Me.lblComboBoxBasisOfAdvice)
        Me.Controls.Add(Me.NumberBoxClientFee)
        Me.Controls.Add(Me.lblNumberBoxClientFee)
        Me.Controls.Add(Me.NumberBoxProcFee)
        Me.Controls.Add(Me.lblNumberBoxProcFee)
        Me.Controls.Add(Me.NumberBoxMortgageTerm)
        Me.Controls.Add(Me.lblNumberBoxMortgageTerm)
        Me.Controls.Add(Me.NumberBoxLoanAmount)
        Me.Controls.Add(Me.lblNumberBoxLoanAmount)
        Me.ClientSize = New System.Drawing.Size(320, 272)
        Me.Text = ""
        Me.Name = "eNbsMortgage"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
