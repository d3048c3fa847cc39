<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IncomeOfApplicant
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
        Me.txtOtherIncomeDetails = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlFields = New System.Windows.Forms.Panel
        Me.numBasicSalary = New crm.NumberBox
        Me.numGuaranteedAdditional = New crm.NumberBox
        Me.numRegularAdditional = New crm.NumberBox
        Me.numYearsOfAccounts = New crm.NumberBox
        Me.numNetProfitLastYear = New crm.NumberBox
        Me.numNetProfitPrevYear = New crm.NumberBox
        Me.numNetProfitPrevPrevYear = New crm.NumberBox
        Me.numAnyOtherIncome = New crm.NumberBox
        Me.numTotalAnnualIncome = New crm.NumberBox
        Me.numNetMonthlyTakeHomePay = New crm.NumberBox
        Me.numOtherEarnedIncome = New crm.NumberBox
        Me.pnlFields.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtOtherIncomeDetails
        '
        Me.txtOtherIncomeDetails.Location = New System.Drawing.Point(3, 262)
        Me.txtOtherIncomeDetails.MaxLength = 500
        Me.txtOtherIncomeDetails.Multiline = True
        Me.txtOtherIncomeDetails.Name = "txtOtherIncomeDetails"
        Me.txtOtherIncomeDetails.Size = New System.Drawing.Size(170, 86)
        Me.txtOtherIncomeDetails.TabIndex = 21
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(25, 102)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(200, 16)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Other Earned Income (e.g. 2nd job)"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(1, 296)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(248, 38)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "(e.g. pensions, rental, investment, state benefits, allowances)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(1, 283)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(180, 13)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Details of where other income is from"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(1, 431)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(200, 16)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "Net Monthly Take Home pay"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1, 399)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(200, 16)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Total Annual Income"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(1, 259)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(248, 16)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Amount of any other income p.a"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(25, 222)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 16)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Year before that"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(25, 198)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 16)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Previous year"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(25, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(200, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Net profit last year (before tax)"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(25, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Number of years accounts available"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Self-employed"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(25, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Regular additional p.a."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(25, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Guaranteed additional p.a."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(25, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Basic salary p.a."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Employed"
        '
        'pnlFields
        '
        Me.pnlFields.Controls.Add(Me.txtOtherIncomeDetails)
        Me.pnlFields.Controls.Add(Me.numBasicSalary)
        Me.pnlFields.Controls.Add(Me.numGuaranteedAdditional)
        Me.pnlFields.Controls.Add(Me.numRegularAdditional)
        Me.pnlFields.Controls.Add(Me.numYearsOfAccounts)
        Me.pnlFields.Controls.Add(Me.numNetProfitLastYear)
        Me.pnlFields.Controls.Add(Me.numNetProfitPrevYear)
        Me.pnlFields.Controls.Add(Me.numNetProfitPrevPrevYear)
        Me.pnlFields.Controls.Add(Me.numAnyOtherIncome)
        Me.pnlFields.Controls.Add(Me.numTotalAnnualIncome)
        Me.pnlFields.Controls.Add(Me.numNetMonthlyTakeHomePay)
        Me.pnlFields.Controls.Add(Me.numOtherEarnedIncome)
        Me.pnlFields.Location = New System.Drawing.Point(258, 21)
        Me.pnlFields.Name = "pnlFields"
        Me.pnlFields.Size = New System.Drawing.Size(176, 439)
        Me.pnlFields.TabIndex = 27
        '
        'numBasicSalary
        '
        Me.numBasicSalary.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBasicSalary.Location = New System.Drawing.Point(3, 6)
        Me.numBasicSalary.MaxLength = 8
        Me.numBasicSalary.Name = "numBasicSalary"
        Me.numBasicSalary.Readonly = False
        Me.numBasicSalary.Size = New System.Drawing.Size(90, 20)
        Me.numBasicSalary.TabIndex = 2
        Me.numBasicSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBasicSalary.Value = Nothing
        '
        'numGuaranteedAdditional
        '
        Me.numGuaranteedAdditional.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numGuaranteedAdditional.Location = New System.Drawing.Point(3, 30)
        Me.numGuaranteedAdditional.MaxLength = 8
        Me.numGuaranteedAdditional.Name = "numGuaranteedAdditional"
        Me.numGuaranteedAdditional.Readonly = False
        Me.numGuaranteedAdditional.Size = New System.Drawing.Size(90, 20)
        Me.numGuaranteedAdditional.TabIndex = 4
        Me.numGuaranteedAdditional.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numGuaranteedAdditional.Value = Nothing
        '
        'numRegularAdditional
        '
        Me.numRegularAdditional.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numRegularAdditional.Location = New System.Drawing.Point(3, 54)
        Me.numRegularAdditional.MaxLength = 8
        Me.numRegularAdditional.Name = "numRegularAdditional"
        Me.numRegularAdditional.Readonly = False
        Me.numRegularAdditional.Size = New System.Drawing.Size(90, 20)
        Me.numRegularAdditional.TabIndex = 6
        Me.numRegularAdditional.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numRegularAdditional.Value = Nothing
        '
        'numYearsOfAccounts
        '
        Me.numYearsOfAccounts.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numYearsOfAccounts.Location = New System.Drawing.Point(3, 129)
        Me.numYearsOfAccounts.MaxLength = 2
        Me.numYearsOfAccounts.Name = "numYearsOfAccounts"
        Me.numYearsOfAccounts.Readonly = False
        Me.numYearsOfAccounts.Size = New System.Drawing.Size(30, 20)
        Me.numYearsOfAccounts.TabIndex = 11
        Me.numYearsOfAccounts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numYearsOfAccounts.Value = Nothing
        '
        'numNetProfitLastYear
        '
        Me.numNetProfitLastYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numNetProfitLastYear.Location = New System.Drawing.Point(3, 153)
        Me.numNetProfitLastYear.MaxLength = 8
        Me.numNetProfitLastYear.Name = "numNetProfitLastYear"
        Me.numNetProfitLastYear.Readonly = False
        Me.numNetProfitLastYear.Size = New System.Drawing.Size(90, 20)
        Me.numNetProfitLastYear.TabIndex = 13
        Me.numNetProfitLastYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numNetProfitLastYear.Value = Nothing
        '
        'numNetProfitPrevYear
        '
        Me.numNetProfitPrevYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numNetProfitPrevYear.Location = New System.Drawing.Point(3, 177)
        Me.numNetProfitPrevYear.MaxLength = 8
        Me.numNetProfitPrevYear.Name = "numNetProfitPrevYear"
        Me.numNetProfitPrevYear.Readonly = False
        Me.numNetProfitPrevYear.Size = New System.Drawing.Size(90, 20)
        Me.numNetProfitPrevYear.TabIndex = 15
        Me.numNetProfitPrevYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numNetProfitPrevYear.Value = Nothing
        '
        'numNetProfitPrevPrevYear
        '
        Me.numNetProfitPrevPrevYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numNetProfitPrevPrevYear.Location = New System.Drawing.Point(3, 201)
        Me.numNetProfitPrevPrevYear.MaxLength = 8
        Me.numNetProfitPrevPrevYear.Name = "numNetProfitPrevPrevYear"
        Me.numNetProfitPrevPrevYear.Readonly = False
        Me.numNetProfitPrevPrevYear.Size = New System.Drawing.Size(90, 20)
        Me.numNetProfitPrevPrevYear.TabIndex = 17
        Me.numNetProfitPrevPrevYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numNetProfitPrevPrevYear.Value = Nothing
        '
        'numAnyOtherIncome
        '
        Me.numAnyOtherIncome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numAnyOtherIncome.Location = New System.Drawing.Point(3, 238)
        Me.numAnyOtherIncome.MaxLength = 8
        Me.numAnyOtherIncome.Name = "numAnyOtherIncome"
        Me.numAnyOtherIncome.Readonly = False
        Me.numAnyOtherIncome.Size = New System.Drawing.Size(90, 20)
        Me.numAnyOtherIncome.TabIndex = 19
        Me.numAnyOtherIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numAnyOtherIncome.Value = Nothing
        '
        'numTotalAnnualIncome
        '
        Me.numTotalAnnualIncome.ForeColor = System.Drawing.SystemColors.GrayText
        Me.numTotalAnnualIncome.Location = New System.Drawing.Point(3, 370)
        Me.numTotalAnnualIncome.Name = "numTotalAnnualIncome"
        Me.numTotalAnnualIncome.Readonly = True
        Me.numTotalAnnualIncome.Readonly = True
        Me.numTotalAnnualIncome.Size = New System.Drawing.Size(90, 20)
        Me.numTotalAnnualIncome.TabIndex = 24
        Me.numTotalAnnualIncome.TabStop = False
        Me.numTotalAnnualIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTotalAnnualIncome.Value = Nothing
        '
        'numNetMonthlyTakeHomePay
        '
        Me.numNetMonthlyTakeHomePay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numNetMonthlyTakeHomePay.Location = New System.Drawing.Point(3, 410)
        Me.numNetMonthlyTakeHomePay.MaxLength = 8
        Me.numNetMonthlyTakeHomePay.Name = "numNetMonthlyTakeHomePay"
        Me.numNetMonthlyTakeHomePay.Readonly = False
        Me.numNetMonthlyTakeHomePay.Size = New System.Drawing.Size(90, 20)
        Me.numNetMonthlyTakeHomePay.TabIndex = 26
        Me.numNetMonthlyTakeHomePay.TabStop = False
        Me.numNetMonthlyTakeHomePay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numNetMonthlyTakeHomePay.Value = Nothing
        '
        'numOtherEarnedIncome
        '
        Me.numOtherEarnedIncome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numOtherEarnedIncome.Location = New System.Drawing.Point(3, 78)
        Me.numOtherEarnedIncome.MaxLength = 8
        Me.numOtherEarnedIncome.Name = "numOtherEarnedIncome"
        Me.numOtherEarnedIncome.Readonly = False
        Me.numOtherEarnedIncome.Size = New System.Drawing.Size(90, 20)
        Me.numOtherEarnedIncome.TabIndex = 8
        Me.numOtherEarnedIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numOtherEarnedIncome.Value = Nothing
        '
        'IncomeOfApplicant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlFields)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "IncomeOfApplicant"
        Me.Size = New System.Drawing.Size(437, 460)
        Me.pnlFields.ResumeLayout(False)
        Me.pnlFields.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents numOtherEarnedIncome As crm.NumberBox
    Friend WithEvents txtOtherIncomeDetails As System.Windows.Forms.TextBox
    Friend WithEvents numNetMonthlyTakeHomePay As crm.NumberBox
    Friend WithEvents numTotalAnnualIncome As crm.NumberBox
    Friend WithEvents numAnyOtherIncome As crm.NumberBox
    Friend WithEvents numNetProfitPrevPrevYear As crm.NumberBox
    Friend WithEvents numNetProfitPrevYear As crm.NumberBox
    Friend WithEvents numNetProfitLastYear As crm.NumberBox
    Friend WithEvents numYearsOfAccounts As crm.NumberBox
    Friend WithEvents numRegularAdditional As crm.NumberBox
    Friend WithEvents numGuaranteedAdditional As crm.NumberBox
    Friend WithEvents numBasicSalary As crm.NumberBox
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlFields As System.Windows.Forms.Panel

End Class
