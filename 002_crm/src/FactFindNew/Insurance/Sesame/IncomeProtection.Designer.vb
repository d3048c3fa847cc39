Namespace FactFindNew.Insurance.Sesame
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IncomeProtection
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboProtectFor = New System.Windows.Forms.ComboBox
        Me.lblProtectFor = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblIncome = New System.Windows.Forms.Label
        Me.lblIncomeLength = New System.Windows.Forms.Label
        Me.lblIncomeSource = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.gbxApplicant1 = New System.Windows.Forms.GroupBox
        Me.ButtonQuote1 = New System.Windows.Forms.Button
        Me.optMoreMaterialFacts1 = New crm.OptMore
        Me.optMoreHazadousPursuits1 = New crm.OptMore
        Me.optWaiver1 = New crm.OptionYesNo
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboDeferred1 = New System.Windows.Forms.ComboBox
        Me.optPremiumIncrease1 = New crm.OptionYesNo
        Me.optGura1 = New crm.OptionYesNo
        Me.cboIncrease1 = New System.Windows.Forms.ComboBox
        Me.cboBasis1 = New System.Windows.Forms.ComboBox
        Me.txtIncomeSource1 = New System.Windows.Forms.TextBox
        Me.numIncomeLength1 = New crm.NumberBox
        Me.lblMonths1 = New System.Windows.Forms.Label
        Me.numIncome1 = New crm.NumberBox
        Me.optWorkIncome1 = New crm.OptionYesNo
        Me.numTermTerm1 = New crm.NumberBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.numCover1 = New crm.NumberBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblPremiumIncrease = New System.Windows.Forms.Label
        Me.lblIncrease = New System.Windows.Forms.Label
        Me.gbxApplicant2 = New System.Windows.Forms.GroupBox
        Me.ButtonQuote2 = New System.Windows.Forms.Button
        Me.optMoreMaterialFacts2 = New crm.OptMore
        Me.optMoreHazadousPursuits2 = New crm.OptMore
        Me.optWaiver2 = New crm.OptionYesNo
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboDeferred2 = New System.Windows.Forms.ComboBox
        Me.optPremiumIncrease2 = New crm.OptionYesNo
        Me.optGura2 = New crm.OptionYesNo
        Me.cboIncrease2 = New System.Windows.Forms.ComboBox
        Me.cboBasis2 = New System.Windows.Forms.ComboBox
        Me.txtIncomeSource2 = New System.Windows.Forms.TextBox
        Me.numIncomeLength2 = New crm.NumberBox
        Me.lblMonths2 = New System.Windows.Forms.Label
        Me.numIncome2 = New crm.NumberBox
        Me.optWorkIncome2 = New crm.OptionYesNo
        Me.numTermTerm2 = New crm.NumberBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.numCover2 = New crm.NumberBox
        Me.gbxApplicant1.SuspendLayout()
        Me.gbxApplicant2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(-1, 357)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(283, 16)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "Do you require Waiver of Premium?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(-1, 330)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 16)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "What deferred period is required?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(-1, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(283, 16)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = "What level of income would be required?"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(-1, 193)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(283, 16)
        Me.Label11.TabIndex = 104
        Me.Label11.Text = "What basis of cover?"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(-1, 246)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(283, 44)
        Me.Label18.TabIndex = 105
        Me.Label18.Text = "Do you want the certainty of knowing the cost of cover does not change throughout " & _
            "the term? (Guaranteed Premiums)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboProtectFor
        '
        Me.cboProtectFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProtectFor.Items.AddRange(New Object() {"1st App", "2nd App", "Joint", "Both"})
        Me.cboProtectFor.Location = New System.Drawing.Point(157, 2)
        Me.cboProtectFor.Name = "cboProtectFor"
        Me.cboProtectFor.Size = New System.Drawing.Size(68, 21)
        Me.cboProtectFor.TabIndex = 0
        '
        'lblProtectFor
        '
        Me.lblProtectFor.Location = New System.Drawing.Point(14, 3)
        Me.lblProtectFor.Name = "lblProtectFor"
        Me.lblProtectFor.Size = New System.Drawing.Size(147, 16)
        Me.lblProtectFor.TabIndex = 111
        Me.lblProtectFor.Text = "Who is the protection for?"
        Me.lblProtectFor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(-1, 47)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(283, 16)
        Me.Label23.TabIndex = 113
        Me.Label23.Text = "Over what period is cover required?"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(-1, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(283, 32)
        Me.Label5.TabIndex = 117
        Me.Label5.Text = "If you are unable to work would you still receive any income?"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIncome
        '
        Me.lblIncome.Enabled = False
        Me.lblIncome.Location = New System.Drawing.Point(-1, 94)
        Me.lblIncome.Name = "lblIncome"
        Me.lblIncome.Size = New System.Drawing.Size(283, 16)
        Me.lblIncome.TabIndex = 119
        Me.lblIncome.Text = "If Yes, how much would you receive?"
        Me.lblIncome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIncome.Visible = False
        '
        'lblIncomeLength
        '
        Me.lblIncomeLength.Enabled = False
        Me.lblIncomeLength.Location = New System.Drawing.Point(-1, 119)
        Me.lblIncomeLength.Name = "lblIncomeLength"
        Me.lblIncomeLength.Size = New System.Drawing.Size(283, 16)
        Me.lblIncomeLength.TabIndex = 121
        Me.lblIncomeLength.Text = "For how long?"
        Me.lblIncomeLength.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIncomeLength.Visible = False
        '
        'lblIncomeSource
        '
        Me.lblIncomeSource.Enabled = False
        Me.lblIncomeSource.Location = New System.Drawing.Point(-1, 142)
        Me.lblIncomeSource.Name = "lblIncomeSource"
        Me.lblIncomeSource.Size = New System.Drawing.Size(283, 16)
        Me.lblIncomeSource.TabIndex = 125
        Me.lblIncomeSource.Text = "What is the source of this income?"
        Me.lblIncomeSource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIncomeSource.Visible = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(-1, 379)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(283, 16)
        Me.Label10.TabIndex = 126
        Me.Label10.Text = "Hazardous pursuits (including hobbies)?"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbxApplicant1
        '
        Me.gbxApplicant1.Controls.Add(Me.ButtonQuote1)
        Me.gbxApplicant1.Controls.Add(Me.optMoreMaterialFacts1)
        Me.gbxApplicant1.Controls.Add(Me.optMoreHazadousPursuits1)
        Me.gbxApplicant1.Controls.Add(Me.optWaiver1)
        Me.gbxApplicant1.Controls.Add(Me.Label4)
        Me.gbxApplicant1.Controls.Add(Me.cboDeferred1)
        Me.gbxApplicant1.Controls.Add(Me.optPremiumIncrease1)
        Me.gbxApplicant1.Controls.Add(Me.optGura1)
        Me.gbxApplicant1.Controls.Add(Me.cboIncrease1)
        Me.gbxApplicant1.Controls.Add(Me.cboBasis1)
        Me.gbxApplicant1.Controls.Add(Me.txtIncomeSource1)
        Me.gbxApplicant1.Controls.Add(Me.numIncomeLength1)
        Me.gbxApplicant1.Controls.Add(Me.lblMonths1)
        Me.gbxApplicant1.Controls.Add(Me.numIncome1)
        Me.gbxApplicant1.Controls.Add(Me.optWorkIncome1)
        Me.gbxApplicant1.Controls.Add(Me.numTermTerm1)
        Me.gbxApplicant1.Controls.Add(Me.Label24)
        Me.gbxApplicant1.Controls.Add(Me.numCover1)
        Me.gbxApplicant1.Location = New System.Drawing.Point(288, 3)
        Me.gbxApplicant1.Name = "gbxApplicant1"
        Me.gbxApplicant1.Size = New System.Drawing.Size(198, 442)
        Me.gbxApplicant1.TabIndex = 1
        Me.gbxApplicant1.TabStop = False
        Me.gbxApplicant1.Text = "Applicant 1"
        '
        'ButtonQuote1
        '
        Me.ButtonQuote1.Location = New System.Drawing.Point(6, 418)
        Me.ButtonQuote1.Name = "ButtonQuote1"
        Me.ButtonQuote1.Size = New System.Drawing.Size(75, 23)
        Me.ButtonQuote1.TabIndex = 14
        Me.ButtonQuote1.Text = "Quote"
        Me.ButtonQuote1.UseVisualStyleBackColor = True
        '
        'optMoreMaterialFacts1
        '
        Me.optMoreMaterialFacts1.BackColor = System.Drawing.Color.Transparent
        Me.optMoreMaterialFacts1.Location = New System.Drawing.Point(9, 398)
        Me.optMoreMaterialFacts1.Name = "optMoreMaterialFacts1"
        Me.optMoreMaterialFacts1.NotesDescription = "Material Facts"
        Me.optMoreMaterialFacts1.NotesRef = "PHIMFNote1"
        Me.optMoreMaterialFacts1.SalesInfoUID = Nothing
        Me.optMoreMaterialFacts1.Size = New System.Drawing.Size(164, 16)
        Me.optMoreMaterialFacts1.TabIndex = 13
        '
        'optMoreHazadousPursuits1
        '
        Me.optMoreHazadousPursuits1.BackColor = System.Drawing.Color.Transparent
        Me.optMoreHazadousPursuits1.Location = New System.Drawing.Point(9, 376)
        Me.optMoreHazadousPursuits1.Name = "optMoreHazadousPursuits1"
        Me.optMoreHazadousPursuits1.NotesDescription = "Hazardous Pursuits"
        Me.optMoreHazadousPursuits1.NotesRef = "PHIHNote1"
        Me.optMoreHazadousPursuits1.SalesInfoUID = Nothing
        Me.optMoreHazadousPursuits1.Size = New System.Drawing.Size(164, 16)
        Me.optMoreHazadousPursuits1.TabIndex = 12
        '
        'optWaiver1
        '
        Me.optWaiver1.BackColor = System.Drawing.Color.Transparent
        Me.optWaiver1.Location = New System.Drawing.Point(9, 354)
        Me.optWaiver1.Name = "optWaiver1"
        Me.optWaiver1.Size = New System.Drawing.Size(96, 16)
        Me.optWaiver1.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(88, 330)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 133
        Me.Label4.Text = "weeks"
        '
        'cboDeferred1
        '
        Me.cboDeferred1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeferred1.Items.AddRange(New Object() {"4", "13", "26", "52", "104"})
        Me.cboDeferred1.Location = New System.Drawing.Point(9, 327)
        Me.cboDeferred1.Name = "cboDeferred1"
        Me.cboDeferred1.Size = New System.Drawing.Size(56, 21)
        Me.cboDeferred1.TabIndex = 10
        '
        'optPremiumIncrease1
        '
        Me.optPremiumIncrease1.BackColor = System.Drawing.Color.Transparent
        Me.optPremiumIncrease1.Enabled = False
        Me.optPremiumIncrease1.Location = New System.Drawing.Point(9, 287)
        Me.optPremiumIncrease1.Name = "optPremiumIncrease1"
        Me.optPremiumIncrease1.Size = New System.Drawing.Size(96, 16)
        Me.optPremiumIncrease1.TabIndex = 9
        Me.optPremiumIncrease1.Visible = False
        '
        'optGura1
        '
        Me.optGura1.BackColor = System.Drawing.Color.Transparent
        Me.optGura1.Location = New System.Drawing.Point(9, 251)
        Me.optGura1.Name = "optGura1"
        Me.optGura1.Size = New System.Drawing.Size(96, 16)
        Me.optGura1.TabIndex = 8
        '
        'cboIncrease1
        '
        Me.cboIncrease1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIncrease1.Enabled = False
        Me.cboIncrease1.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.cboIncrease1.Location = New System.Drawing.Point(9, 211)
        Me.cboIncrease1.Name = "cboIncrease1"
        Me.cboIncrease1.Size = New System.Drawing.Size(80, 21)
        Me.cboIncrease1.TabIndex = 7
        Me.cboIncrease1.Visible = False
        '
        'cboBasis1
        '
        Me.cboBasis1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBasis1.Items.AddRange(New Object() {"Level", "Decreasing", "Increasing"})
        Me.cboBasis1.Location = New System.Drawing.Point(9, 187)
        Me.cboBasis1.Name = "cboBasis1"
        Me.cboBasis1.Size = New System.Drawing.Size(120, 21)
        Me.cboBasis1.TabIndex = 6
        '
        'txtIncomeSource1
        '
        Me.txtIncomeSource1.Enabled = False
        Me.txtIncomeSource1.Location = New System.Drawing.Point(9, 139)
        Me.txtIncomeSource1.MaxLength = 150
        Me.txtIncomeSource1.Multiline = True
        Me.txtIncomeSource1.Name = "txtIncomeSource1"
        Me.txtIncomeSource1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIncomeSource1.Size = New System.Drawing.Size(157, 44)
        Me.txtIncomeSource1.TabIndex = 5
        Me.txtIncomeSource1.Visible = False
        '
        'numIncomeLength1
        '
        Me.numIncomeLength1.Enabled = False
        Me.numIncomeLength1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIncomeLength1.Location = New System.Drawing.Point(9, 115)
        Me.numIncomeLength1.MaxLength = 3
        Me.numIncomeLength1.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIncomeLength1.Name = "numIncomeLength1"
        Me.numIncomeLength1.Readonly = False
        Me.numIncomeLength1.Size = New System.Drawing.Size(56, 20)
        Me.numIncomeLength1.TabIndex = 4
        Me.numIncomeLength1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIncomeLength1.Value = Nothing
        Me.numIncomeLength1.Visible = False
        '
        'lblMonths1
        '
        Me.lblMonths1.Enabled = False
        Me.lblMonths1.Location = New System.Drawing.Point(88, 116)
        Me.lblMonths1.Name = "lblMonths1"
        Me.lblMonths1.Size = New System.Drawing.Size(57, 16)
        Me.lblMonths1.TabIndex = 125
        Me.lblMonths1.Text = "Months"
        Me.lblMonths1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonths1.Visible = False
        '
        'numIncome1
        '
        Me.numIncome1.Enabled = False
        Me.numIncome1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIncome1.Location = New System.Drawing.Point(9, 91)
        Me.numIncome1.MaxLength = 8
        Me.numIncome1.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIncome1.Name = "numIncome1"
        Me.numIncome1.Readonly = False
        Me.numIncome1.Size = New System.Drawing.Size(56, 20)
        Me.numIncome1.TabIndex = 3
        Me.numIncome1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIncome1.Value = Nothing
        Me.numIncome1.Visible = False
        '
        'optWorkIncome1
        '
        Me.optWorkIncome1.BackColor = System.Drawing.Color.Transparent
        Me.optWorkIncome1.Location = New System.Drawing.Point(9, 67)
        Me.optWorkIncome1.Name = "optWorkIncome1"
        Me.optWorkIncome1.Size = New System.Drawing.Size(96, 16)
        Me.optWorkIncome1.TabIndex = 2
        '
        'numTermTerm1
        '
        Me.numTermTerm1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermTerm1.Location = New System.Drawing.Point(9, 43)
        Me.numTermTerm1.MaxLength = 2
        Me.numTermTerm1.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTermTerm1.Name = "numTermTerm1"
        Me.numTermTerm1.Readonly = False
        Me.numTermTerm1.Size = New System.Drawing.Size(56, 20)
        Me.numTermTerm1.TabIndex = 1
        Me.numTermTerm1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermTerm1.Value = Nothing
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(88, 44)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 16)
        Me.Label24.TabIndex = 116
        Me.Label24.Text = "Years"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numCover1
        '
        Me.numCover1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numCover1.Location = New System.Drawing.Point(9, 19)
        Me.numCover1.MaxLength = 8
        Me.numCover1.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numCover1.Name = "numCover1"
        Me.numCover1.Readonly = False
        Me.numCover1.Size = New System.Drawing.Size(105, 20)
        Me.numCover1.TabIndex = 0
        Me.numCover1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCover1.Value = Nothing
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(-1, 401)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(283, 29)
        Me.Label3.TabIndex = 129
        Me.Label3.Text = "Are there any material facts that should be disclosed relating to any medical con" & _
            "ditions, claims history etc?"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPremiumIncrease
        '
        Me.lblPremiumIncrease.Enabled = False
        Me.lblPremiumIncrease.Location = New System.Drawing.Point(-1, 290)
        Me.lblPremiumIncrease.Name = "lblPremiumIncrease"
        Me.lblPremiumIncrease.Size = New System.Drawing.Size(283, 30)
        Me.lblPremiumIncrease.TabIndex = 130
        Me.lblPremiumIncrease.Text = "If NO to certainty of premium do you understand that premiums may increase when t" & _
            "hey are reviewed?"
        Me.lblPremiumIncrease.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPremiumIncrease.Visible = False
        '
        'lblIncrease
        '
        Me.lblIncrease.Enabled = False
        Me.lblIncrease.Location = New System.Drawing.Point(-1, 214)
        Me.lblIncrease.Name = "lblIncrease"
        Me.lblIncrease.Size = New System.Drawing.Size(283, 32)
        Me.lblIncrease.TabIndex = 131
        Me.lblIncrease.Text = "If cover required is Increasing by how much?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If % b" & _
            "y how much?"
        Me.lblIncrease.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIncrease.Visible = False
        '
        'gbxApplicant2
        '
        Me.gbxApplicant2.Controls.Add(Me.ButtonQuote2)
        Me.gbxApplicant2.Controls.Add(Me.optMoreMaterialFacts2)
        Me.gbxApplicant2.Controls.Add(Me.optMoreHazadousPursuits2)
        Me.gbxApplicant2.Controls.Add(Me.optWaiver2)
        Me.gbxApplicant2.Controls.Add(Me.Label12)
        Me.gbxApplicant2.Controls.Add(Me.cboDeferred2)
        Me.gbxApplicant2.Controls.Add(Me.optPremiumIncrease2)
        Me.gbxApplicant2.Controls.Add(Me.optGura2)
        Me.gbxApplicant2.Controls.Add(Me.cboIncrease2)
        Me.gbxApplicant2.Controls.Add(Me.cboBasis2)
        Me.gbxApplicant2.Controls.Add(Me.txtIncomeSource2)
        Me.gbxApplicant2.Controls.Add(Me.numIncomeLength2)
        Me.gbxApplicant2.Controls.Add(Me.lblMonths2)
        Me.gbxApplicant2.Controls.Add(Me.numIncome2)
        Me.gbxApplicant2.Controls.Add(Me.optWorkIncome2)
        Me.gbxApplicant2.Controls.Add(Me.numTermTerm2)
        Me.gbxApplicant2.Controls.Add(Me.Label15)
        Me.gbxApplicant2.Controls.Add(Me.numCover2)
        Me.gbxApplicant2.Enabled = False
        Me.gbxApplicant2.Location = New System.Drawing.Point(493, 2)
        Me.gbxApplicant2.Name = "gbxApplicant2"
        Me.gbxApplicant2.Size = New System.Drawing.Size(198, 442)
        Me.gbxApplicant2.TabIndex = 2
        Me.gbxApplicant2.TabStop = False
        Me.gbxApplicant2.Text = "Applicant 2"
        Me.gbxApplicant2.Visible = False
        '
        'ButtonQuote2
        '
        Me.ButtonQuote2.Location = New System.Drawing.Point(9, 418)
        Me.ButtonQuote2.Name = "ButtonQuote2"
        Me.ButtonQuote2.Size = New System.Drawing.Size(75, 23)
        Me.ButtonQuote2.TabIndex = 14
        Me.ButtonQuote2.Text = "Quote"
        Me.ButtonQuote2.UseVisualStyleBackColor = True
        '
        'optMoreMaterialFacts2
        '
        Me.optMoreMaterialFacts2.BackColor = System.Drawing.Color.Transparent
        Me.optMoreMaterialFacts2.Location = New System.Drawing.Point(9, 398)
        Me.optMoreMaterialFacts2.Name = "optMoreMaterialFacts2"
        Me.optMoreMaterialFacts2.NotesDescription = "Material Facts"
        Me.optMoreMaterialFacts2.NotesRef = "PHIMFNote2"
        Me.optMoreMaterialFacts2.SalesInfoUID = Nothing
        Me.optMoreMaterialFacts2.Size = New System.Drawing.Size(164, 16)
        Me.optMoreMaterialFacts2.TabIndex = 13
        '
        'optMoreHazadousPursuits2
        '
        Me.optMoreHazadousPursuits2.BackColor = System.Drawing.Color.Transparent
        Me.optMoreHazadousPursuits2.Location = New System.Drawing.Point(9, 376)
        Me.optMoreHazadousPursuits2.Name = "optMoreHazadousPursuits2"
        Me.optMoreHazadousPursuits2.NotesDescription = "Hazardous Pursuits"
        Me.optMoreHazadousPursuits2.NotesRef = "PHIHNote2"
        Me.optMoreHazadousPursuits2.SalesInfoUID = Nothing
        Me.optMoreHazadousPursuits2.Size = New System.Drawing.Size(164, 16)
        Me.optMoreHazadousPursuits2.TabIndex = 12
        '
        'optWaiver2
        '
        Me.optWaiver2.BackColor = System.Drawing.Color.Transparent
        Me.optWaiver2.Location = New System.Drawing.Point(9, 354)
        Me.optWaiver2.Name = "optWaiver2"
        Me.optWaiver2.Size = New System.Drawing.Size(96, 16)
        Me.optWaiver2.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(89, 330)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.TabIndex = 133
        Me.Label12.Text = "weeks"
        '
        'cboDeferred2
        '
        Me.cboDeferred2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeferred2.Items.AddRange(New Object() {"4", "13", "26", "52", "104"})
        Me.cboDeferred2.Location = New System.Drawing.Point(9, 327)
        Me.cboDeferred2.Name = "cboDeferred2"
        Me.cboDeferred2.Size = New System.Drawing.Size(56, 21)
        Me.cboDeferred2.TabIndex = 10
        '
        'optPremiumIncrease2
        '
        Me.optPremiumIncrease2.BackColor = System.Drawing.Color.Transparent
        Me.optPremiumIncrease2.Enabled = False
        Me.optPremiumIncrease2.Location = New System.Drawing.Point(9, 287)
        Me.optPremiumIncrease2.Name = "optPremiumIncrease2"
        Me.optPremiumIncrease2.Size = New System.Drawing.Size(96, 16)
        Me.optPremiumIncrease2.TabIndex = 9
        Me.optPremiumIncrease2.Visible = False
        '
        'optGura2
        '
        Me.optGura2.BackColor = System.Drawing.Color.Transparent
        Me.optGura2.Location = New System.Drawing.Point(9, 251)
        Me.optGura2.Name = "optGura2"
        Me.optGura2.Size = New System.Drawing.Size(96, 16)
        Me.optGura2.TabIndex = 8
        '
        'cboIncrease2
        '
        Me.cboIncrease2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIncrease2.Enabled = False
        Me.cboIncrease2.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.cboIncrease2.Location = New System.Drawing.Point(9, 211)
        Me.cboIncrease2.Name = "cboIncrease2"
        Me.cboIncrease2.Size = New System.Drawing.Size(80, 21)
        Me.cboIncrease2.TabIndex = 7
        Me.cboIncrease2.Visible = False
        '
        'cboBasis2
        '
        Me.cboBasis2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBasis2.Items.AddRange(New Object() {"Level", "Decreasing", "Increasing"})
        Me.cboBasis2.Location = New System.Drawing.Point(9, 187)
        Me.cboBasis2.Name = "cboBasis2"
        Me.cboBasis2.Size = New System.Drawing.Size(120, 21)
        Me.cboBasis2.TabIndex = 6
        '
        'txtIncomeSource2
        '
        Me.txtIncomeSource2.Enabled = False
        Me.txtIncomeSource2.Location = New System.Drawing.Point(9, 139)
        Me.txtIncomeSource2.MaxLength = 150
        Me.txtIncomeSource2.Multiline = True
        Me.txtIncomeSource2.Name = "txtIncomeSource2"
        Me.txtIncomeSource2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIncomeSource2.Size = New System.Drawing.Size(157, 44)
        Me.txtIncomeSource2.TabIndex = 5
        Me.txtIncomeSource2.Visible = False
        '
        'numIncomeLength2
        '
        Me.numIncomeLength2.Enabled = False
        Me.numIncomeLength2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIncomeLength2.Location = New System.Drawing.Point(9, 115)
        Me.numIncomeLength2.MaxLength = 3
        Me.numIncomeLength2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIncomeLength2.Name = "numIncomeLength2"
        Me.numIncomeLength2.Readonly = False
        Me.numIncomeLength2.Size = New System.Drawing.Size(56, 20)
        Me.numIncomeLength2.TabIndex = 4
        Me.numIncomeLength2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIncomeLength2.Value = Nothing
        Me.numIncomeLength2.Visible = False
        '
        'lblMonths2
        '
        Me.lblMonths2.Enabled = False
        Me.lblMonths2.Location = New System.Drawing.Point(89, 116)
        Me.lblMonths2.Name = "lblMonths2"
        Me.lblMonths2.Size = New System.Drawing.Size(57, 16)
        Me.lblMonths2.TabIndex = 125
        Me.lblMonths2.Text = "Months"
        Me.lblMonths2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonths2.Visible = False
        '
        'numIncome2
        '
        Me.numIncome2.Enabled = False
        Me.numIncome2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIncome2.Location = New System.Drawing.Point(9, 91)
        Me.numIncome2.MaxLength = 8
        Me.numIncome2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIncome2.Name = "numIncome2"
        Me.numIncome2.Readonly = False
        Me.numIncome2.Size = New System.Drawing.Size(56, 20)
        Me.numIncome2.TabIndex = 3
        Me.numIncome2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIncome2.Value = Nothing
        Me.numIncome2.Visible = False
        '
        'optWorkIncome2
        '
        Me.optWorkIncome2.BackColor = System.Drawing.Color.Transparent
        Me.optWorkIncome2.Location = New System.Drawing.Point(9, 67)
        Me.optWorkIncome2.Name = "optWorkIncome2"
        Me.optWorkIncome2.Size = New System.Drawing.Size(96, 16)
        Me.optWorkIncome2.TabIndex = 2
        '
        'numTermTerm2
        '
        Me.numTermTerm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermTerm2.Location = New System.Drawing.Point(9, 43)
        Me.numTermTerm2.MaxLength = 2
        Me.numTermTerm2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTermTerm2.Name = "numTermTerm2"
        Me.numTermTerm2.Readonly = False
        Me.numTermTerm2.Size = New System.Drawing.Size(56, 20)
        Me.numTermTerm2.TabIndex = 1
        Me.numTermTerm2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermTerm2.Value = Nothing
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(89, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.TabIndex = 116
        Me.Label15.Text = "Years"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numCover2
        '
        Me.numCover2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numCover2.Location = New System.Drawing.Point(9, 19)
        Me.numCover2.MaxLength = 8
        Me.numCover2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numCover2.Name = "numCover2"
        Me.numCover2.Readonly = False
        Me.numCover2.Size = New System.Drawing.Size(105, 20)
        Me.numCover2.TabIndex = 0
        Me.numCover2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCover2.Value = Nothing
        '
        'IncomeProtection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbxApplicant2)
        Me.Controls.Add(Me.lblIncrease)
        Me.Controls.Add(Me.lblPremiumIncrease)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.gbxApplicant1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblIncomeSource)
        Me.Controls.Add(Me.lblIncomeLength)
        Me.Controls.Add(Me.lblIncome)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cboProtectFor)
        Me.Controls.Add(Me.lblProtectFor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label18)
        Me.Name = "IncomeProtection"
        Me.Size = New System.Drawing.Size(701, 471)
        Me.gbxApplicant1.ResumeLayout(False)
        Me.gbxApplicant1.PerformLayout()
        Me.gbxApplicant2.ResumeLayout(False)
        Me.gbxApplicant2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboProtectFor As System.Windows.Forms.ComboBox
    Friend WithEvents lblProtectFor As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblIncome As System.Windows.Forms.Label
    Friend WithEvents lblIncomeLength As System.Windows.Forms.Label
    Friend WithEvents lblIncomeSource As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents gbxApplicant1 As System.Windows.Forms.GroupBox
    Friend WithEvents numCover1 As crm.NumberBox
    Friend WithEvents optMoreHazadousPursuits1 As crm.OptMore
    Friend WithEvents optWaiver1 As crm.OptionYesNo
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboDeferred1 As System.Windows.Forms.ComboBox
    Friend WithEvents optPremiumIncrease1 As crm.OptionYesNo
    Friend WithEvents optGura1 As crm.OptionYesNo
    Friend WithEvents cboIncrease1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBasis1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtIncomeSource1 As System.Windows.Forms.TextBox
    Friend WithEvents numIncomeLength1 As crm.NumberBox
    Friend WithEvents lblMonths1 As System.Windows.Forms.Label
    Friend WithEvents numIncome1 As crm.NumberBox
    Friend WithEvents optWorkIncome1 As crm.OptionYesNo
    Friend WithEvents numTermTerm1 As crm.NumberBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optMoreMaterialFacts1 As crm.OptMore
    Friend WithEvents lblPremiumIncrease As System.Windows.Forms.Label
    Friend WithEvents lblIncrease As System.Windows.Forms.Label
    Friend WithEvents gbxApplicant2 As System.Windows.Forms.GroupBox
    Friend WithEvents optMoreMaterialFacts2 As crm.OptMore
    Friend WithEvents optMoreHazadousPursuits2 As crm.OptMore
    Friend WithEvents optWaiver2 As crm.OptionYesNo
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboDeferred2 As System.Windows.Forms.ComboBox
    Friend WithEvents optPremiumIncrease2 As crm.OptionYesNo
    Friend WithEvents optGura2 As crm.OptionYesNo
    Friend WithEvents cboIncrease2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBasis2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtIncomeSource2 As System.Windows.Forms.TextBox
    Friend WithEvents numIncomeLength2 As crm.NumberBox
    Friend WithEvents lblMonths2 As System.Windows.Forms.Label
    Friend WithEvents numIncome2 As crm.NumberBox
    Friend WithEvents optWorkIncome2 As crm.OptionYesNo
    Friend WithEvents numTermTerm2 As crm.NumberBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents numCover2 As crm.NumberBox
    Friend WithEvents ButtonQuote1 As System.Windows.Forms.Button
    Friend WithEvents ButtonQuote2 As System.Windows.Forms.Button

End Class
End Namespace
