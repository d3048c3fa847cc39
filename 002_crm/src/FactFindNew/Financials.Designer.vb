Namespace FactFindNew
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Financials
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblApp1 = New System.Windows.Forms.Label
        Me.lblApp2 = New System.Windows.Forms.Label
        Me.lblGrossIncome = New System.Windows.Forms.Label
        Me.numGrossIncome1 = New crm.NumberBox
        Me.numGrossIncome2 = New crm.NumberBox
        Me.btnIncome = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblNetIncome = New System.Windows.Forms.Label
        Me.numTotalNetIncome1 = New crm.NumberBox
        Me.numTotalNetIncome2 = New crm.NumberBox
        Me.lblCommits = New System.Windows.Forms.Label
        Me.numCommits1 = New crm.NumberBox
        Me.numCommits2 = New crm.NumberBox
        Me.btnCommits = New System.Windows.Forms.Button
        Me.lblOutgoings = New System.Windows.Forms.Label
        Me.numMonthlyOutgoings = New crm.NumberBox
        Me.btnPlanner = New System.Windows.Forms.Button
        Me.lblBudget = New System.Windows.Forms.Label
        Me.numBudgetAvail = New crm.NumberBox
        Me.PanelMort = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.optProveIncome1 = New crm.OptionYesNo
        Me.optProveIncome2 = New crm.OptionYesNo
        Me.lblAdverse = New System.Windows.Forms.Label
        Me.optAdverse1 = New crm.OptionYesNo
        Me.optAdverse2 = New crm.OptionYesNo
        Me.btnAdverse = New System.Windows.Forms.Button
        Me.lblBank = New System.Windows.Forms.Label
        Me.cboApp1Bank = New System.Windows.Forms.ComboBox
        Me.cboApp2Bank = New System.Windows.Forms.ComboBox
        Me.lblBankOther = New System.Windows.Forms.Label
        Me.txtApp1BankOther = New System.Windows.Forms.TextBox
        Me.txtApp2BankOther = New System.Windows.Forms.TextBox
        Me.mandatoryExtenderFinancials = New crm.MandatoryExtender(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.PanelMort.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblApp1
        '
        Me.lblApp1.Location = New System.Drawing.Point(200, 8)
        Me.lblApp1.Name = "lblApp1"
        Me.lblApp1.Size = New System.Drawing.Size(120, 16)
        Me.lblApp1.TabIndex = 0
        Me.lblApp1.Text = "Applicant 1"
        '
        'lblApp2
        '
        Me.lblApp2.Location = New System.Drawing.Point(330, 8)
        Me.lblApp2.Name = "lblApp2"
        Me.lblApp2.Size = New System.Drawing.Size(120, 16)
        Me.lblApp2.TabIndex = 1
        Me.lblApp2.Text = "Applicant 2"
        '
        'lblGrossIncome
        '
        Me.lblGrossIncome.Location = New System.Drawing.Point(8, 32)
        Me.lblGrossIncome.Name = "lblGrossIncome"
        Me.lblGrossIncome.Size = New System.Drawing.Size(190, 16)
        Me.lblGrossIncome.TabIndex = 2
        Me.lblGrossIncome.Text = "Gross annual income"
        '
        'numGrossIncome1
        '
        Me.numGrossIncome1.Location = New System.Drawing.Point(200, 30)
        Me.numGrossIncome1.Name = "numGrossIncome1"
        Me.numGrossIncome1.Size = New System.Drawing.Size(120, 20)
        Me.numGrossIncome1.TabIndex = 3
        '
        'numGrossIncome2
        '
        Me.numGrossIncome2.Location = New System.Drawing.Point(330, 30)
        Me.numGrossIncome2.Name = "numGrossIncome2"
        Me.numGrossIncome2.Size = New System.Drawing.Size(120, 20)
        Me.numGrossIncome2.TabIndex = 4
        '
        'btnIncome
        '
        Me.btnIncome.Location = New System.Drawing.Point(470, 28)
        Me.btnIncome.Name = "btnIncome"
        Me.btnIncome.Size = New System.Drawing.Size(140, 24)
        Me.btnIncome.TabIndex = 5
        Me.btnIncome.Text = "Income Details"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(0, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(700, 150)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.Text = "Monthly"
        Me.GroupBox1.TabStop = False
        '
        'lblNetIncome
        '
        Me.lblNetIncome.Location = New System.Drawing.Point(8, 24)
        Me.lblNetIncome.Name = "lblNetIncome"
        Me.lblNetIncome.Size = New System.Drawing.Size(190, 16)
        Me.lblNetIncome.TabIndex = 0
        Me.lblNetIncome.Text = "Net monthly income"
        '
        'numTotalNetIncome1
        '
        Me.numTotalNetIncome1.Location = New System.Drawing.Point(200, 22)
        Me.numTotalNetIncome1.Name = "numTotalNetIncome1"
        Me.numTotalNetIncome1.Size = New System.Drawing.Size(120, 20)
        Me.numTotalNetIncome1.TabIndex = 1
        '
        'numTotalNetIncome2
        '
        Me.numTotalNetIncome2.Location = New System.Drawing.Point(330, 22)
        Me.numTotalNetIncome2.Name = "numTotalNetIncome2"
        Me.numTotalNetIncome2.Size = New System.Drawing.Size(120, 20)
        Me.numTotalNetIncome2.TabIndex = 2
        '
        'lblCommits
        '
        Me.lblCommits.Location = New System.Drawing.Point(8, 52)
        Me.lblCommits.Name = "lblCommits"
        Me.lblCommits.Size = New System.Drawing.Size(190, 16)
        Me.lblCommits.TabIndex = 3
        Me.lblCommits.Text = "Monthly commitments"
        '
        'numCommits1
        '
        Me.numCommits1.Location = New System.Drawing.Point(200, 50)
        Me.numCommits1.Name = "numCommits1"
        Me.numCommits1.Size = New System.Drawing.Size(120, 20)
        Me.numCommits1.TabIndex = 4
        '
        'numCommits2
        '
        Me.numCommits2.Location = New System.Drawing.Point(330, 50)
        Me.numCommits2.Name = "numCommits2"
        Me.numCommits2.Size = New System.Drawing.Size(120, 20)
        Me.numCommits2.TabIndex = 5
        '
        'btnCommits
        '
        Me.btnCommits.Location = New System.Drawing.Point(470, 48)
        Me.btnCommits.Name = "btnCommits"
        Me.btnCommits.Size = New System.Drawing.Size(140, 24)
        Me.btnCommits.TabIndex = 6
        Me.btnCommits.Text = "Commitments"
        '
        'lblOutgoings
        '
        Me.lblOutgoings.Location = New System.Drawing.Point(8, 80)
        Me.lblOutgoings.Name = "lblOutgoings"
        Me.lblOutgoings.Size = New System.Drawing.Size(190, 16)
        Me.lblOutgoings.TabIndex = 7
        Me.lblOutgoings.Text = "Monthly outgoings"
        '
        'numMonthlyOutgoings
        '
        Me.numMonthlyOutgoings.Location = New System.Drawing.Point(200, 78)
        Me.numMonthlyOutgoings.Name = "numMonthlyOutgoings"
        Me.numMonthlyOutgoings.Size = New System.Drawing.Size(120, 20)
        Me.numMonthlyOutgoings.TabIndex = 8
        '
        'btnPlanner
        '
        Me.btnPlanner.Location = New System.Drawing.Point(470, 76)
        Me.btnPlanner.Name = "btnPlanner"
        Me.btnPlanner.Size = New System.Drawing.Size(140, 24)
        Me.btnPlanner.TabIndex = 9
        Me.btnPlanner.Text = "Budget Planner"
        '
        'lblBudget
        '
        Me.lblBudget.Location = New System.Drawing.Point(8, 108)
        Me.lblBudget.Name = "lblBudget"
        Me.lblBudget.Size = New System.Drawing.Size(190, 16)
        Me.lblBudget.TabIndex = 10
        Me.lblBudget.Text = "Budget for the new mortgage"
        '
        'numBudgetAvail
        '
        Me.numBudgetAvail.Location = New System.Drawing.Point(200, 106)
        Me.numBudgetAvail.Name = "numBudgetAvail"
        Me.numBudgetAvail.Size = New System.Drawing.Size(120, 20)
        Me.numBudgetAvail.TabIndex = 11
        '
        'PanelMort
        '
        Me.PanelMort.Location = New System.Drawing.Point(0, 216)
        Me.PanelMort.Name = "PanelMort"
        Me.PanelMort.Size = New System.Drawing.Size(700, 64)
        Me.PanelMort.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(190, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Can you prove your income?"
        '
        'optProveIncome1
        '
        Me.optProveIncome1.Location = New System.Drawing.Point(200, 6)
        Me.optProveIncome1.Name = "optProveIncome1"
        Me.optProveIncome1.Size = New System.Drawing.Size(95, 16)
        Me.optProveIncome1.TabIndex = 1
        Me.optProveIncome1.BackColor = System.Drawing.Color.Transparent
        '
        'optProveIncome2
        '
        Me.optProveIncome2.Location = New System.Drawing.Point(330, 6)
        Me.optProveIncome2.Name = "optProveIncome2"
        Me.optProveIncome2.Size = New System.Drawing.Size(95, 16)
        Me.optProveIncome2.TabIndex = 2
        Me.optProveIncome2.BackColor = System.Drawing.Color.Transparent
        '
        'lblAdverse
        '
        Me.lblAdverse.Location = New System.Drawing.Point(8, 36)
        Me.lblAdverse.Name = "lblAdverse"
        Me.lblAdverse.Size = New System.Drawing.Size(190, 16)
        Me.lblAdverse.TabIndex = 3
        Me.lblAdverse.Text = "Any credit problems?"
        '
        'optAdverse1
        '
        Me.optAdverse1.Location = New System.Drawing.Point(200, 34)
        Me.optAdverse1.Name = "optAdverse1"
        Me.optAdverse1.Size = New System.Drawing.Size(95, 16)
        Me.optAdverse1.TabIndex = 4
        Me.optAdverse1.BackColor = System.Drawing.Color.Transparent
        '
        'optAdverse2
        '
        Me.optAdverse2.Location = New System.Drawing.Point(330, 34)
        Me.optAdverse2.Name = "optAdverse2"
        Me.optAdverse2.Size = New System.Drawing.Size(95, 16)
        Me.optAdverse2.TabIndex = 5
        Me.optAdverse2.BackColor = System.Drawing.Color.Transparent
        '
        'btnAdverse
        '
        Me.btnAdverse.Location = New System.Drawing.Point(470, 30)
        Me.btnAdverse.Name = "btnAdverse"
        Me.btnAdverse.Size = New System.Drawing.Size(140, 24)
        Me.btnAdverse.TabIndex = 6
        Me.btnAdverse.Text = "Credit History"
        '
        'lblBank
        '
        Me.lblBank.Location = New System.Drawing.Point(8, 292)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(190, 16)
        Me.lblBank.TabIndex = 8
        Me.lblBank.Text = "Bank"
        '
        'cboApp1Bank
        '
        Me.cboApp1Bank.Location = New System.Drawing.Point(200, 290)
        Me.cboApp1Bank.Name = "cboApp1Bank"
        Me.cboApp1Bank.Size = New System.Drawing.Size(120, 21)
        Me.cboApp1Bank.TabIndex = 9
        Me.cboApp1Bank.Items.AddRange(New Object() {"Other"})
        '
        'cboApp2Bank
        '
        Me.cboApp2Bank.Location = New System.Drawing.Point(330, 290)
        Me.cboApp2Bank.Name = "cboApp2Bank"
        Me.cboApp2Bank.Size = New System.Drawing.Size(120, 21)
        Me.cboApp2Bank.TabIndex = 10
        Me.cboApp2Bank.Items.AddRange(New Object() {"Other"})
        '
        'lblBankOther
        '
        Me.lblBankOther.Location = New System.Drawing.Point(8, 320)
        Me.lblBankOther.Name = "lblBankOther"
        Me.lblBankOther.Size = New System.Drawing.Size(190, 16)
        Me.lblBankOther.TabIndex = 11
        Me.lblBankOther.Text = "Other bank"
        '
        'txtApp1BankOther
        '
        Me.txtApp1BankOther.Location = New System.Drawing.Point(200, 318)
        Me.txtApp1BankOther.Name = "txtApp1BankOther"
        Me.txtApp1BankOther.Size = New System.Drawing.Size(120, 20)
        Me.txtApp1BankOther.TabIndex = 12
        '
        'txtApp2BankOther
        '
        Me.txtApp2BankOther.Location = New System.Drawing.Point(330, 318)
        Me.txtApp2BankOther.Name = "txtApp2BankOther"
        Me.txtApp2BankOther.Size = New System.Drawing.Size(120, 20)
        Me.txtApp2BankOther.TabIndex = 13
        Me.GroupBox1.Controls.Add(Me.lblNetIncome)
        Me.GroupBox1.Controls.Add(Me.numTotalNetIncome1)
        Me.GroupBox1.Controls.Add(Me.numTotalNetIncome2)
        Me.GroupBox1.Controls.Add(Me.lblCommits)
        Me.GroupBox1.Controls.Add(Me.numCommits1)
        Me.GroupBox1.Controls.Add(Me.numCommits2)
        Me.GroupBox1.Controls.Add(Me.btnCommits)
        Me.GroupBox1.Controls.Add(Me.lblOutgoings)
        Me.GroupBox1.Controls.Add(Me.numMonthlyOutgoings)
        Me.GroupBox1.Controls.Add(Me.btnPlanner)
        Me.GroupBox1.Controls.Add(Me.lblBudget)
        Me.GroupBox1.Controls.Add(Me.numBudgetAvail)
        Me.PanelMort.Controls.Add(Me.Label4)
        Me.PanelMort.Controls.Add(Me.optProveIncome1)
        Me.PanelMort.Controls.Add(Me.optProveIncome2)
        Me.PanelMort.Controls.Add(Me.lblAdverse)
        Me.PanelMort.Controls.Add(Me.optAdverse1)
        Me.PanelMort.Controls.Add(Me.optAdverse2)
        Me.PanelMort.Controls.Add(Me.btnAdverse)
        Me.Controls.Add(Me.lblApp1)
        Me.Controls.Add(Me.lblApp2)
        Me.Controls.Add(Me.lblGrossIncome)
        Me.Controls.Add(Me.numGrossIncome1)
        Me.Controls.Add(Me.numGrossIncome2)
        Me.Controls.Add(Me.btnIncome)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PanelMort)
        Me.Controls.Add(Me.lblBank)
        Me.Controls.Add(Me.cboApp1Bank)
        Me.Controls.Add(Me.cboApp2Bank)
        Me.Controls.Add(Me.lblBankOther)
        Me.Controls.Add(Me.txtApp1BankOther)
        Me.Controls.Add(Me.txtApp2BankOther)
        '
        'Financials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "Financials"
        Me.Size = New System.Drawing.Size(712, 456)
        Me.GroupBox1.ResumeLayout(False)
        Me.PanelMort.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblApp1 As System.Windows.Forms.Label
    Friend WithEvents lblApp2 As System.Windows.Forms.Label
    Friend WithEvents lblGrossIncome As System.Windows.Forms.Label
    Friend WithEvents numGrossIncome1 As crm.NumberBox
    Friend WithEvents numGrossIncome2 As crm.NumberBox
    Friend WithEvents btnIncome As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblNetIncome As System.Windows.Forms.Label
    Friend WithEvents numTotalNetIncome1 As crm.NumberBox
    Friend WithEvents numTotalNetIncome2 As crm.NumberBox
    Friend WithEvents lblCommits As System.Windows.Forms.Label
    Friend WithEvents numCommits1 As crm.NumberBox
    Friend WithEvents numCommits2 As crm.NumberBox
    Friend WithEvents btnCommits As System.Windows.Forms.Button
    Friend WithEvents lblOutgoings As System.Windows.Forms.Label
    Friend WithEvents numMonthlyOutgoings As crm.NumberBox
    Friend WithEvents btnPlanner As System.Windows.Forms.Button
    Friend WithEvents lblBudget As System.Windows.Forms.Label
    Friend WithEvents numBudgetAvail As crm.NumberBox
    Friend WithEvents PanelMort As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optProveIncome1 As crm.OptionYesNo
    Friend WithEvents optProveIncome2 As crm.OptionYesNo
    Friend WithEvents lblAdverse As System.Windows.Forms.Label
    Friend WithEvents optAdverse1 As crm.OptionYesNo
    Friend WithEvents optAdverse2 As crm.OptionYesNo
    Friend WithEvents btnAdverse As System.Windows.Forms.Button
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents cboApp1Bank As System.Windows.Forms.ComboBox
    Friend WithEvents cboApp2Bank As System.Windows.Forms.ComboBox
    Friend WithEvents lblBankOther As System.Windows.Forms.Label
    Friend WithEvents txtApp1BankOther As System.Windows.Forms.TextBox
    Friend WithEvents txtApp2BankOther As System.Windows.Forms.TextBox
    Friend WithEvents mandatoryExtenderFinancials As crm.MandatoryExtender

End Class
End Namespace
