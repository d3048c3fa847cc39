Partial Public Class Budget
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

    Friend WithEvents txtBudget4A As System.Windows.Forms.ComboBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonCalculator As System.Windows.Forms.Button
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents numBudget1 As crm.NumberBox
    Friend WithEvents numBudget2 As crm.NumberBox
    Friend WithEvents numBudget3 As crm.NumberBox
    Friend WithEvents numBudget4 As crm.NumberBox
    Friend WithEvents numBudget5 As crm.NumberBox
    Friend WithEvents numBudget6 As crm.NumberBox
    Friend WithEvents numBudget7 As crm.NumberBox
    Friend WithEvents numBudget8 As crm.NumberBox
    Friend WithEvents numBudget9 As crm.NumberBox
    Friend WithEvents numBudget10 As crm.NumberBox
    Friend WithEvents numTotal As crm.NumberBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents numIncome As crm.NumberBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pnlBudgetPlan As System.Windows.Forms.Panel
    Friend WithEvents numBudget11 As crm.NumberBox
    Friend WithEvents numBudget12 As crm.NumberBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents numBudget13 As crm.NumberBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents numTobacco As crm.NumberBox
    Friend WithEvents numHouseGoods As crm.NumberBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents numHomeInsurance As crm.NumberBox
    Friend WithEvents numMedicines As crm.NumberBox
    Friend WithEvents numSavings As crm.NumberBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents numMortgage As crm.NumberBox
    Friend WithEvents lblMort As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents numDispose As crm.NumberBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents numBudget As crm.NumberBox
    Friend WithEvents numRent As crm.NumberBox
    Friend WithEvents lblRent As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblMort = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.numBudget1 = New crm.NumberBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.numBudget2 = New crm.NumberBox
        Me.numBudget3 = New crm.NumberBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.numBudget4 = New crm.NumberBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.numBudget5 = New crm.NumberBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.numBudget6 = New crm.NumberBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.numBudget7 = New crm.NumberBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.numBudget8 = New crm.NumberBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.numBudget9 = New crm.NumberBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.numBudget10 = New crm.NumberBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.numBudget11 = New crm.NumberBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.numBudget12 = New crm.NumberBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.numTotal = New crm.NumberBox
        Me.ButtonCalculator = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.numIncome = New crm.NumberBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.pnlBudgetPlan = New System.Windows.Forms.Panel
        Me.numRent = New crm.NumberBox
        Me.txtBudget4A = New System.Windows.Forms.ComboBox
        Me.numMortgage = New crm.NumberBox
        Me.numSavings = New crm.NumberBox
        Me.numMedicines = New crm.NumberBox
        Me.numHomeInsurance = New crm.NumberBox
        Me.numHouseGoods = New crm.NumberBox
        Me.numTobacco = New crm.NumberBox
        Me.numBudget13 = New crm.NumberBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.numDispose = New crm.NumberBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.numBudget = New crm.NumberBox
        Me.lblRent = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.pnlBudgetPlan.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMort
        '
        Me.lblMort.Location = New System.Drawing.Point(16, 8)
        Me.lblMort.Name = "lblMort"
        Me.lblMort.Size = New System.Drawing.Size(192, 20)
        Me.lblMort.TabIndex = 1
        Me.lblMort.Text = "Current Mortgage"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Hire Purchase"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numBudget1
        '
        Me.numBudget1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.numBudget1.Location = New System.Drawing.Point(0, 48)
        Me.numBudget1.MaxLength = 8
        Me.numBudget1.Name = "numBudget1"
        Me.numBudget1.Readonly = True
        Me.numBudget1.Readonly = True
        Me.numBudget1.Size = New System.Drawing.Size(128, 20)
        Me.numBudget1.TabIndex = 2
        Me.numBudget1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget1.Value = Nothing
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Other Loans"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numBudget2
        '
        Me.numBudget2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBudget2.Location = New System.Drawing.Point(0, 72)
        Me.numBudget2.MaxLength = 8
        Me.numBudget2.Name = "numBudget2"
        Me.numBudget2.Readonly = False
        Me.numBudget2.Size = New System.Drawing.Size(128, 20)
        Me.numBudget2.TabIndex = 3
        Me.numBudget2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget2.Value = Nothing
        '
        'numBudget3
        '
        Me.numBudget3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBudget3.Location = New System.Drawing.Point(0, 96)
        Me.numBudget3.MaxLength = 8
        Me.numBudget3.Name = "numBudget3"
        Me.numBudget3.Readonly = False
        Me.numBudget3.Size = New System.Drawing.Size(128, 20)
        Me.numBudget3.TabIndex = 4
        Me.numBudget3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget3.Value = Nothing
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Credit/Store Cards"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numBudget4
        '
        Me.numBudget4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.numBudget4.Location = New System.Drawing.Point(0, 120)
        Me.numBudget4.MaxLength = 8
        Me.numBudget4.Name = "numBudget4"
        Me.numBudget4.Readonly = True
        Me.numBudget4.Readonly = True
        Me.numBudget4.Size = New System.Drawing.Size(128, 20)
        Me.numBudget4.TabIndex = 5
        Me.numBudget4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget4.Value = Nothing
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Maintenance for Dependants"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numBudget5
        '
        Me.numBudget5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBudget5.Location = New System.Drawing.Point(0, 172)
        Me.numBudget5.MaxLength = 8
        Me.numBudget5.Name = "numBudget5"
        Me.numBudget5.Readonly = False
        Me.numBudget5.Size = New System.Drawing.Size(128, 20)
        Me.numBudget5.TabIndex = 7
        Me.numBudget5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget5.Value = Nothing
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 182)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Utility Bills"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numBudget6
        '
        Me.numBudget6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBudget6.Location = New System.Drawing.Point(0, 196)
        Me.numBudget6.MaxLength = 8
        Me.numBudget6.Name = "numBudget6"
        Me.numBudget6.Readonly = False
        Me.numBudget6.Size = New System.Drawing.Size(128, 20)
        Me.numBudget6.TabIndex = 8
        Me.numBudget6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget6.Value = Nothing
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 206)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Council Tax"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numBudget7
        '
        Me.numBudget7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBudget7.Location = New System.Drawing.Point(0, 220)
        Me.numBudget7.MaxLength = 8
        Me.numBudget7.Name = "numBudget7"
        Me.numBudget7.Readonly = False
        Me.numBudget7.Size = New System.Drawing.Size(128, 20)
        Me.numBudget7.TabIndex = 9
        Me.numBudget7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget7.Value = Nothing
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 230)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Telephone/Mobile"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numBudget8
        '
        Me.numBudget8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBudget8.Location = New System.Drawing.Point(0, 244)
        Me.numBudget8.MaxLength = 8
        Me.numBudget8.Name = "numBudget8"
        Me.numBudget8.Readonly = False
        Me.numBudget8.Size = New System.Drawing.Size(128, 20)
        Me.numBudget8.TabIndex = 10
        Me.numBudget8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget8.Value = Nothing
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 254)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 16)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Food && Clothing"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numBudget9
        '
        Me.numBudget9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBudget9.Location = New System.Drawing.Point(0, 268)
        Me.numBudget9.MaxLength = 8
        Me.numBudget9.Name = "numBudget9"
        Me.numBudget9.Readonly = False
        Me.numBudget9.Size = New System.Drawing.Size(128, 20)
        Me.numBudget9.TabIndex = 11
        Me.numBudget9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget9.Value = Nothing
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 278)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 16)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Motoring, fares, other travel"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numBudget10
        '
        Me.numBudget10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBudget10.Location = New System.Drawing.Point(0, 292)
        Me.numBudget10.MaxLength = 8
        Me.numBudget10.Name = "numBudget10"
        Me.numBudget10.Readonly = False
        Me.numBudget10.Size = New System.Drawing.Size(128, 20)
        Me.numBudget10.TabIndex = 12
        Me.numBudget10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget10.Value = Nothing
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 302)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(136, 16)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Contributions/Pensions"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numBudget11
        '
        Me.numBudget11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBudget11.Location = New System.Drawing.Point(0, 316)
        Me.numBudget11.MaxLength = 8
        Me.numBudget11.Name = "numBudget11"
        Me.numBudget11.Readonly = False
        Me.numBudget11.Size = New System.Drawing.Size(128, 20)
        Me.numBudget11.TabIndex = 13
        Me.numBudget11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget11.Value = Nothing
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 326)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 16)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Educational Fees"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numBudget12
        '
        Me.numBudget12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBudget12.Location = New System.Drawing.Point(0, 484)
        Me.numBudget12.MaxLength = 8
        Me.numBudget12.Name = "numBudget12"
        Me.numBudget12.Readonly = False
        Me.numBudget12.Size = New System.Drawing.Size(128, 20)
        Me.numBudget12.TabIndex = 20
        Me.numBudget12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget12.Value = Nothing
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(16, 494)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 16)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Other"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'numTotal
        '
        Me.numTotal.ForeColor = System.Drawing.SystemColors.GrayText
        Me.numTotal.Location = New System.Drawing.Point(8, 40)
        Me.numTotal.MaxLength = 8
        Me.numTotal.Name = "numTotal"
        Me.numTotal.Readonly = True
        Me.numTotal.Readonly = True
        Me.numTotal.Size = New System.Drawing.Size(128, 20)
        Me.numTotal.TabIndex = 29
        Me.numTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTotal.Value = Nothing
        '
        'ButtonCalculator
        '
        Me.ButtonCalculator.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonCalculator.Location = New System.Drawing.Point(358, 536)
        Me.ButtonCalculator.Name = "ButtonCalculator"
        Me.ButtonCalculator.Size = New System.Drawing.Size(104, 24)
        Me.ButtonCalculator.TabIndex = 1
        Me.ButtonCalculator.Text = "Open Calculator"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.numIncome)
        Me.GroupBox1.Location = New System.Drawing.Point(424, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 56)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Total Combined Income"
        '
        'numIncome
        '
        Me.numIncome.ForeColor = System.Drawing.SystemColors.GrayText
        Me.numIncome.Location = New System.Drawing.Point(8, 24)
        Me.numIncome.MaxLength = 8
        Me.numIncome.Name = "numIncome"
        Me.numIncome.Readonly = True
        Me.numIncome.Readonly = True
        Me.numIncome.Size = New System.Drawing.Size(128, 20)
        Me.numIncome.TabIndex = 28
        Me.numIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIncome.Value = Nothing
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(470, 536)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 24)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'pnlBudgetPlan
        '
        Me.pnlBudgetPlan.Controls.Add(Me.numRent)
        Me.pnlBudgetPlan.Controls.Add(Me.txtBudget4A)
        Me.pnlBudgetPlan.Controls.Add(Me.numMortgage)
        Me.pnlBudgetPlan.Controls.Add(Me.numSavings)
        Me.pnlBudgetPlan.Controls.Add(Me.numMedicines)
        Me.pnlBudgetPlan.Controls.Add(Me.numHomeInsurance)
        Me.pnlBudgetPlan.Controls.Add(Me.numHouseGoods)
        Me.pnlBudgetPlan.Controls.Add(Me.numTobacco)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget13)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget9)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget3)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget11)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget4)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget10)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget1)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget5)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget2)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget8)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget12)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget7)
        Me.pnlBudgetPlan.Controls.Add(Me.numBudget6)
        Me.pnlBudgetPlan.Location = New System.Drawing.Point(256, 8)
        Me.pnlBudgetPlan.Name = "pnlBudgetPlan"
        Me.pnlBudgetPlan.Size = New System.Drawing.Size(152, 526)
        Me.pnlBudgetPlan.TabIndex = 0
        '
        'numRent
        '
        Me.numRent.ForeColor = System.Drawing.SystemColors.GrayText
        Me.numRent.Location = New System.Drawing.Point(0, 24)
        Me.numRent.MaxLength = 8
        Me.numRent.Name = "numRent"
        Me.numRent.Readonly = True
        Me.numRent.Readonly = True
        Me.numRent.Size = New System.Drawing.Size(128, 20)
        Me.numRent.TabIndex = 1
        Me.numRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numRent.Value = Nothing
        '
        'txtBudget4A
        '
        Me.txtBudget4A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtBudget4A.Enabled = False
        Me.txtBudget4A.FormattingEnabled = True
        Me.txtBudget4A.Items.AddRange(New Object() {"Court Mandated", "Informal", "Attachment of Earnings"})
        Me.txtBudget4A.Location = New System.Drawing.Point(0, 146)
        Me.txtBudget4A.Name = "txtBudget4A"
        Me.txtBudget4A.Size = New System.Drawing.Size(128, 21)
        Me.txtBudget4A.TabIndex = 6
        '
        'numMortgage
        '
        Me.numMortgage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numMortgage.Location = New System.Drawing.Point(0, 0)
        Me.numMortgage.MaxLength = 8
        Me.numMortgage.Name = "numMortgage"
        Me.numMortgage.Readonly = False
        Me.numMortgage.Size = New System.Drawing.Size(128, 20)
        Me.numMortgage.TabIndex = 0
        Me.numMortgage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMortgage.Value = Nothing
        '
        'numSavings
        '
        Me.numSavings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numSavings.Location = New System.Drawing.Point(0, 460)
        Me.numSavings.MaxLength = 8
        Me.numSavings.Name = "numSavings"
        Me.numSavings.Readonly = False
        Me.numSavings.Size = New System.Drawing.Size(128, 20)
        Me.numSavings.TabIndex = 19
        Me.numSavings.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numSavings.Value = Nothing
        '
        'numMedicines
        '
        Me.numMedicines.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numMedicines.Location = New System.Drawing.Point(0, 436)
        Me.numMedicines.MaxLength = 8
        Me.numMedicines.Name = "numMedicines"
        Me.numMedicines.Readonly = False
        Me.numMedicines.Size = New System.Drawing.Size(128, 20)
        Me.numMedicines.TabIndex = 18
        Me.numMedicines.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMedicines.Value = Nothing
        '
        'numHomeInsurance
        '
        Me.numHomeInsurance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numHomeInsurance.Location = New System.Drawing.Point(0, 412)
        Me.numHomeInsurance.MaxLength = 8
        Me.numHomeInsurance.Name = "numHomeInsurance"
        Me.numHomeInsurance.Readonly = False
        Me.numHomeInsurance.Size = New System.Drawing.Size(128, 20)
        Me.numHomeInsurance.TabIndex = 17
        Me.numHomeInsurance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numHomeInsurance.Value = Nothing
        '
        'numHouseGoods
        '
        Me.numHouseGoods.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numHouseGoods.Location = New System.Drawing.Point(0, 388)
        Me.numHouseGoods.MaxLength = 8
        Me.numHouseGoods.Name = "numHouseGoods"
        Me.numHouseGoods.Readonly = False
        Me.numHouseGoods.Size = New System.Drawing.Size(128, 20)
        Me.numHouseGoods.TabIndex = 16
        Me.numHouseGoods.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numHouseGoods.Value = Nothing
        '
        'numTobacco
        '
        Me.numTobacco.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTobacco.Location = New System.Drawing.Point(0, 364)
        Me.numTobacco.MaxLength = 8
        Me.numTobacco.Name = "numTobacco"
        Me.numTobacco.Readonly = False
        Me.numTobacco.Size = New System.Drawing.Size(128, 20)
        Me.numTobacco.TabIndex = 15
        Me.numTobacco.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTobacco.Value = Nothing
        '
        'numBudget13
        '
        Me.numBudget13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBudget13.Location = New System.Drawing.Point(0, 340)
        Me.numBudget13.MaxLength = 8
        Me.numBudget13.Name = "numBudget13"
        Me.numBudget13.Readonly = False
        Me.numBudget13.Size = New System.Drawing.Size(128, 20)
        Me.numBudget13.TabIndex = 14
        Me.numBudget13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget13.Value = Nothing
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 350)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(176, 16)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Going out, holidays, other leisure"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(16, 374)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(176, 16)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Alcohol/Tobacco"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(16, 398)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(176, 16)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Household goods"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(16, 422)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(248, 16)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "Home insurance and other household services"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(16, 446)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(248, 16)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "Medicines, hairdressing, other personal items"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(16, 471)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(176, 16)
        Me.Label21.TabIndex = 37
        Me.Label21.Text = "Regular savings"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.numTotal)
        Me.GroupBox2.Location = New System.Drawing.Point(424, 72)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(152, 72)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Current Total Monthly Expenditure"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.numDispose)
        Me.GroupBox3.Location = New System.Drawing.Point(424, 160)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(152, 72)
        Me.GroupBox3.TabIndex = 39
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Current disposable income"
        '
        'numDispose
        '
        Me.numDispose.ForeColor = System.Drawing.SystemColors.GrayText
        Me.numDispose.Location = New System.Drawing.Point(8, 40)
        Me.numDispose.MaxLength = 8
        Me.numDispose.Name = "numDispose"
        Me.numDispose.Readonly = True
        Me.numDispose.Readonly = True
        Me.numDispose.Size = New System.Drawing.Size(128, 20)
        Me.numDispose.TabIndex = 29
        Me.numDispose.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numDispose.Value = Nothing
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.numBudget)
        Me.GroupBox4.Location = New System.Drawing.Point(424, 248)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(152, 72)
        Me.GroupBox4.TabIndex = 40
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Maximum budget available to meet needs"
        '
        'numBudget
        '
        Me.numBudget.ForeColor = System.Drawing.SystemColors.GrayText
        Me.numBudget.Location = New System.Drawing.Point(8, 40)
        Me.numBudget.MaxLength = 8
        Me.numBudget.Name = "numBudget"
        Me.numBudget.Readonly = True
        Me.numBudget.Readonly = True
        Me.numBudget.Size = New System.Drawing.Size(128, 20)
        Me.numBudget.TabIndex = 29
        Me.numBudget.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBudget.Value = Nothing
        '
        'lblRent
        '
        Me.lblRent.Location = New System.Drawing.Point(16, 32)
        Me.lblRent.Name = "lblRent"
        Me.lblRent.Size = New System.Drawing.Size(192, 20)
        Me.lblRent.TabIndex = 41
        Me.lblRent.Text = "Current Rent"
        '
        'Budget
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(586, 570)
        Me.Controls.Add(Me.lblRent)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.pnlBudgetPlan)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonCalculator)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblMort)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Budget"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Combined Budget Planner"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlBudgetPlan.ResumeLayout(False)
        Me.pnlBudgetPlan.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
