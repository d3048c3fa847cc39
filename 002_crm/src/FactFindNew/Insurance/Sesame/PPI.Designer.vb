Namespace FactFindNew.Insurance.Sesame
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PPI
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
                RemoveHandler cboProtectFor.SelectedIndexChanged, AddressOf ProtectForComboBoxSelectedIndexChangedHandler

                RemoveHandler optWorkIncome1.ValueChanged, AddressOf WorkIncomeOptionYesNoValueChangedHandler
                RemoveHandler optWorkIncome2.ValueChanged, AddressOf WorkIncomeOptionYesNoValueChangedHandler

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
        Me.cboProtectFor = New System.Windows.Forms.ComboBox
        Me.lblProtectFor = New System.Windows.Forms.Label
        Me.gbxApplicant1 = New System.Windows.Forms.GroupBox
        Me.optWorkIncome1 = New crm.OptionYesNoDontKnow
        Me.ButtonQuote1 = New System.Windows.Forms.Button
        Me.optMoreMaterialFacts1 = New crm.OptMore
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboDeferred1 = New System.Windows.Forms.ComboBox
        Me.numASUTerm1 = New crm.NumberBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboASUFrequency1 = New System.Windows.Forms.ComboBox
        Me.numApp1Percent = New crm.NumberBox
        Me.numASUBenefit1 = New crm.NumberBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboASUType1 = New System.Windows.Forms.ComboBox
        Me.txtIncomeSource1 = New System.Windows.Forms.TextBox
        Me.numIncomeLength1 = New crm.NumberBox
        Me.lblMonths1 = New System.Windows.Forms.Label
        Me.numIncome1 = New crm.NumberBox
        Me.numCoverTerm1 = New crm.NumberBox
        Me.LabelCoverYears1 = New System.Windows.Forms.Label
        Me.lblIncomeLength = New System.Windows.Forms.Label
        Me.lblIncome = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblIncomeSource = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblApp1Percent = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbxApplicant2 = New System.Windows.Forms.GroupBox
        Me.optWorkIncome2 = New crm.OptionYesNoDontKnow
        Me.ButtonQuote2 = New System.Windows.Forms.Button
        Me.optMoreMaterialFacts2 = New crm.OptMore
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboDeferred2 = New System.Windows.Forms.ComboBox
        Me.numASUTerm2 = New crm.NumberBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboASUFrequency2 = New System.Windows.Forms.ComboBox
        Me.numASUBenefit2 = New crm.NumberBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboASUType2 = New System.Windows.Forms.ComboBox
        Me.txtIncomeSource2 = New System.Windows.Forms.TextBox
        Me.numIncomeLength2 = New crm.NumberBox
        Me.lblMonths2 = New System.Windows.Forms.Label
        Me.numIncome2 = New crm.NumberBox
        Me.numCoverTerm2 = New crm.NumberBox
        Me.LabelCoverYears2 = New System.Windows.Forms.Label
        Me.LabelExistingASU = New System.Windows.Forms.Label
        Me.LanvalorExplanationLabel = New System.Windows.Forms.Label
        Me.optExistingASU = New crm.OptionYesNo
        Me.gbxApplicant1.SuspendLayout()
        Me.gbxApplicant2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboProtectFor
        '
        Me.cboProtectFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProtectFor.Items.AddRange(New Object() {"1st App", "2nd App", "Joint", "Both"})
        Me.cboProtectFor.Location = New System.Drawing.Point(137, 2)
        Me.cboProtectFor.Name = "cboProtectFor"
        Me.cboProtectFor.Size = New System.Drawing.Size(82, 21)
        Me.cboProtectFor.TabIndex = 0
        '
        'lblProtectFor
        '
        Me.lblProtectFor.Location = New System.Drawing.Point(-1, 3)
        Me.lblProtectFor.Name = "lblProtectFor"
        Me.lblProtectFor.Size = New System.Drawing.Size(151, 16)
        Me.lblProtectFor.TabIndex = 53
        Me.lblProtectFor.Text = "Who is the protection for?"
        Me.lblProtectFor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbxApplicant1
        '
        Me.gbxApplicant1.Controls.Add(Me.optWorkIncome1)
        Me.gbxApplicant1.Controls.Add(Me.ButtonQuote1)
        Me.gbxApplicant1.Controls.Add(Me.optMoreMaterialFacts1)
        Me.gbxApplicant1.Controls.Add(Me.Label4)
        Me.gbxApplicant1.Controls.Add(Me.cboDeferred1)
        Me.gbxApplicant1.Controls.Add(Me.numASUTerm1)
        Me.gbxApplicant1.Controls.Add(Me.Label11)
        Me.gbxApplicant1.Controls.Add(Me.cboASUFrequency1)
        Me.gbxApplicant1.Controls.Add(Me.numApp1Percent)
        Me.gbxApplicant1.Controls.Add(Me.numASUBenefit1)
        Me.gbxApplicant1.Controls.Add(Me.Label15)
        Me.gbxApplicant1.Controls.Add(Me.cboASUType1)
        Me.gbxApplicant1.Controls.Add(Me.txtIncomeSource1)
        Me.gbxApplicant1.Controls.Add(Me.numIncomeLength1)
        Me.gbxApplicant1.Controls.Add(Me.lblMonths1)
        Me.gbxApplicant1.Controls.Add(Me.numIncome1)
        Me.gbxApplicant1.Controls.Add(Me.numCoverTerm1)
        Me.gbxApplicant1.Controls.Add(Me.LabelCoverYears1)
        Me.gbxApplicant1.Location = New System.Drawing.Point(283, 2)
        Me.gbxApplicant1.Name = "gbxApplicant1"
        Me.gbxApplicant1.Size = New System.Drawing.Size(218, 427)
        Me.gbxApplicant1.TabIndex = 1
        Me.gbxApplicant1.TabStop = False
        Me.gbxApplicant1.Text = "Applicant 1"
        '
        'optWorkIncome1
        '
        Me.optWorkIncome1.BackColor = System.Drawing.Color.Transparent
        Me.optWorkIncome1.HideDontKnowOption = True
        Me.optWorkIncome1.Location = New System.Drawing.Point(11, 44)
        Me.optWorkIncome1.Name = "optWorkIncome1"
        Me.optWorkIncome1.Size = New System.Drawing.Size(183, 17)
        Me.optWorkIncome1.TabIndex = 1
        '
        'ButtonQuote1
        '
        Me.ButtonQuote1.Location = New System.Drawing.Point(6, 369)
        Me.ButtonQuote1.Name = "ButtonQuote1"
        Me.ButtonQuote1.Size = New System.Drawing.Size(75, 23)
        Me.ButtonQuote1.TabIndex = 12
        Me.ButtonQuote1.Text = "Quote"
        Me.ButtonQuote1.UseVisualStyleBackColor = True
        '
        'optMoreMaterialFacts1
        '
        Me.optMoreMaterialFacts1.BackColor = System.Drawing.Color.Transparent
        Me.optMoreMaterialFacts1.Location = New System.Drawing.Point(9, 347)
        Me.optMoreMaterialFacts1.Name = "optMoreMaterialFacts1"
        Me.optMoreMaterialFacts1.NotesDescription = "Material Facts"
        Me.optMoreMaterialFacts1.NotesRef = "PPIMFNote1"
        Me.optMoreMaterialFacts1.SalesInfoUID = Nothing
        Me.optMoreMaterialFacts1.Size = New System.Drawing.Size(164, 16)
        Me.optMoreMaterialFacts1.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(87, 323)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 145
        Me.Label4.Text = "Days"
        '
        'cboDeferred1
        '
        Me.cboDeferred1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeferred1.Items.AddRange(New Object() {"30", "60", "90"})
        Me.cboDeferred1.Location = New System.Drawing.Point(9, 320)
        Me.cboDeferred1.Name = "cboDeferred1"
        Me.cboDeferred1.Size = New System.Drawing.Size(46, 21)
        Me.cboDeferred1.TabIndex = 10
        '
        'numASUTerm1
        '
        Me.numASUTerm1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUTerm1.Location = New System.Drawing.Point(9, 294)
        Me.numASUTerm1.MaxLength = 2
        Me.numASUTerm1.Name = "numASUTerm1"
        Me.numASUTerm1.Readonly = False
        Me.numASUTerm1.Size = New System.Drawing.Size(29, 20)
        Me.numASUTerm1.TabIndex = 9
        Me.numASUTerm1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUTerm1.Value = Nothing
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(87, 295)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 142
        Me.Label11.Text = "Years"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboASUFrequency1
        '
        Me.cboASUFrequency1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUFrequency1.Items.AddRange(New Object() {"Monthly", "Quarterly", "Annually"})
        Me.cboASUFrequency1.Location = New System.Drawing.Point(9, 267)
        Me.cboASUFrequency1.Name = "cboASUFrequency1"
        Me.cboASUFrequency1.Size = New System.Drawing.Size(112, 21)
        Me.cboASUFrequency1.TabIndex = 8
        '
        'numApp1Percent
        '
        Me.numApp1Percent.Enabled = False
        Me.numApp1Percent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numApp1Percent.Location = New System.Drawing.Point(9, 241)
        Me.numApp1Percent.MaxLength = 3
        Me.numApp1Percent.Name = "numApp1Percent"
        Me.numApp1Percent.Readonly = False
        Me.numApp1Percent.Size = New System.Drawing.Size(40, 20)
        Me.numApp1Percent.TabIndex = 7
        Me.numApp1Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numApp1Percent.Value = Nothing
        Me.numApp1Percent.Visible = False
        '
        'numASUBenefit1
        '
        Me.numASUBenefit1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUBenefit1.Location = New System.Drawing.Point(9, 214)
        Me.numASUBenefit1.MaxLength = 8
        Me.numASUBenefit1.Name = "numASUBenefit1"
        Me.numASUBenefit1.Readonly = False
        Me.numASUBenefit1.Size = New System.Drawing.Size(81, 20)
        Me.numASUBenefit1.TabIndex = 6
        Me.numASUBenefit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUBenefit1.Value = Nothing
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(9, 172)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(170, 1)
        Me.Label15.TabIndex = 137
        '
        'cboASUType1
        '
        Me.cboASUType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUType1.Items.AddRange(New Object() {"ASU", "Acc & Sick", "Un only"})
        Me.cboASUType1.Location = New System.Drawing.Point(6, 187)
        Me.cboASUType1.Name = "cboASUType1"
        Me.cboASUType1.Size = New System.Drawing.Size(112, 21)
        Me.cboASUType1.TabIndex = 5
        '
        'txtIncomeSource1
        '
        Me.txtIncomeSource1.Enabled = False
        Me.txtIncomeSource1.Location = New System.Drawing.Point(9, 115)
        Me.txtIncomeSource1.MaxLength = 150
        Me.txtIncomeSource1.Multiline = True
        Me.txtIncomeSource1.Name = "txtIncomeSource1"
        Me.txtIncomeSource1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIncomeSource1.Size = New System.Drawing.Size(170, 44)
        Me.txtIncomeSource1.TabIndex = 4
        Me.txtIncomeSource1.Visible = False
        '
        'numIncomeLength1
        '
        Me.numIncomeLength1.Enabled = False
        Me.numIncomeLength1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIncomeLength1.Location = New System.Drawing.Point(9, 91)
        Me.numIncomeLength1.LostFocusFormat = "0"
        Me.numIncomeLength1.MaxLength = 4
        Me.numIncomeLength1.Name = "numIncomeLength1"
        Me.numIncomeLength1.Readonly = False
        Me.numIncomeLength1.Size = New System.Drawing.Size(46, 20)
        Me.numIncomeLength1.TabIndex = 3
        Me.numIncomeLength1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIncomeLength1.Value = Nothing
        Me.numIncomeLength1.Visible = False
        '
        'lblMonths1
        '
        Me.lblMonths1.Enabled = False
        Me.lblMonths1.Location = New System.Drawing.Point(87, 92)
        Me.lblMonths1.Name = "lblMonths1"
        Me.lblMonths1.Size = New System.Drawing.Size(57, 16)
        Me.lblMonths1.TabIndex = 133
        Me.lblMonths1.Text = "Months"
        Me.lblMonths1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonths1.Visible = False
        '
        'numIncome1
        '
        Me.numIncome1.Enabled = False
        Me.numIncome1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIncome1.Location = New System.Drawing.Point(9, 67)
        Me.numIncome1.MaxLength = 8
        Me.numIncome1.Name = "numIncome1"
        Me.numIncome1.Readonly = False
        Me.numIncome1.Size = New System.Drawing.Size(81, 20)
        Me.numIncome1.TabIndex = 2
        Me.numIncome1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIncome1.Value = Nothing
        Me.numIncome1.Visible = False
        '
        'numCoverTerm1
        '
        Me.numCoverTerm1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numCoverTerm1.Location = New System.Drawing.Point(9, 19)
        Me.numCoverTerm1.Name = "numCoverTerm1"
        Me.numCoverTerm1.Readonly = False
        Me.numCoverTerm1.Size = New System.Drawing.Size(29, 20)
        Me.numCoverTerm1.TabIndex = 0
        Me.numCoverTerm1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCoverTerm1.Value = Nothing
        '
        'LabelCoverYears1
        '
        Me.LabelCoverYears1.Location = New System.Drawing.Point(87, 20)
        Me.LabelCoverYears1.Name = "LabelCoverYears1"
        Me.LabelCoverYears1.Size = New System.Drawing.Size(40, 16)
        Me.LabelCoverYears1.TabIndex = 129
        Me.LabelCoverYears1.Text = "Years"
        Me.LabelCoverYears1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIncomeLength
        '
        Me.lblIncomeLength.Enabled = False
        Me.lblIncomeLength.Location = New System.Drawing.Point(-47, 94)
        Me.lblIncomeLength.Name = "lblIncomeLength"
        Me.lblIncomeLength.Size = New System.Drawing.Size(324, 16)
        Me.lblIncomeLength.TabIndex = 124
        Me.lblIncomeLength.Text = "For how long?"
        Me.lblIncomeLength.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIncomeLength.Visible = False
        '
        'lblIncome
        '
        Me.lblIncome.Enabled = False
        Me.lblIncome.Location = New System.Drawing.Point(-47, 69)
        Me.lblIncome.Name = "lblIncome"
        Me.lblIncome.Size = New System.Drawing.Size(324, 16)
        Me.lblIncome.TabIndex = 123
        Me.lblIncome.Text = "If Yes, how much would you receive?"
        Me.lblIncome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIncome.Visible = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(22, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(255, 47)
        Me.Label12.TabIndex = 122
        Me.Label12.Text = "If you are unable to work would you still receive any income?"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(-47, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(324, 16)
        Me.Label23.TabIndex = 126
        Me.Label23.Text = "Over what period is cover required?"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIncomeSource
        '
        Me.lblIncomeSource.Enabled = False
        Me.lblIncomeSource.Location = New System.Drawing.Point(-47, 117)
        Me.lblIncomeSource.Name = "lblIncomeSource"
        Me.lblIncomeSource.Size = New System.Drawing.Size(324, 16)
        Me.lblIncomeSource.TabIndex = 127
        Me.lblIncomeSource.Text = "What is the source of this income?"
        Me.lblIncomeSource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIncomeSource.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(-4, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(281, 43)
        Me.Label7.TabIndex = 128
        Me.Label7.Text = "Is cover required for Accident && Sickness and or Unemployment?"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(-47, 217)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(324, 16)
        Me.Label8.TabIndex = 129
        Me.Label8.Text = "What level of benefit is required £"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApp1Percent
        '
        Me.lblApp1Percent.Enabled = False
        Me.lblApp1Percent.Location = New System.Drawing.Point(-47, 244)
        Me.lblApp1Percent.Name = "lblApp1Percent"
        Me.lblApp1Percent.Size = New System.Drawing.Size(324, 16)
        Me.lblApp1Percent.TabIndex = 130
        Me.lblApp1Percent.Text = "If joint policy, % split required (Enter Applicant 1 %)?"
        Me.lblApp1Percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblApp1Percent.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(-47, 270)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(324, 16)
        Me.Label6.TabIndex = 131
        Me.Label6.Text = "Frequency of payment? "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(-47, 297)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(324, 16)
        Me.Label10.TabIndex = 132
        Me.Label10.Text = "Term of benefit period?"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(-47, 325)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(324, 16)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = "What deferred period is required?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(-1, 349)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(278, 29)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "Are there any material facts that should be disclosed relating to any medical con" & _
            "ditions, claims history etc?"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbxApplicant2
        '
        Me.gbxApplicant2.Controls.Add(Me.optWorkIncome2)
        Me.gbxApplicant2.Controls.Add(Me.ButtonQuote2)
        Me.gbxApplicant2.Controls.Add(Me.optMoreMaterialFacts2)
        Me.gbxApplicant2.Controls.Add(Me.Label2)
        Me.gbxApplicant2.Controls.Add(Me.cboDeferred2)
        Me.gbxApplicant2.Controls.Add(Me.numASUTerm2)
        Me.gbxApplicant2.Controls.Add(Me.Label5)
        Me.gbxApplicant2.Controls.Add(Me.cboASUFrequency2)
        Me.gbxApplicant2.Controls.Add(Me.numASUBenefit2)
        Me.gbxApplicant2.Controls.Add(Me.Label13)
        Me.gbxApplicant2.Controls.Add(Me.cboASUType2)
        Me.gbxApplicant2.Controls.Add(Me.txtIncomeSource2)
        Me.gbxApplicant2.Controls.Add(Me.numIncomeLength2)
        Me.gbxApplicant2.Controls.Add(Me.lblMonths2)
        Me.gbxApplicant2.Controls.Add(Me.numIncome2)
        Me.gbxApplicant2.Controls.Add(Me.numCoverTerm2)
        Me.gbxApplicant2.Controls.Add(Me.LabelCoverYears2)
        Me.gbxApplicant2.Enabled = False
        Me.gbxApplicant2.Location = New System.Drawing.Point(507, 2)
        Me.gbxApplicant2.Name = "gbxApplicant2"
        Me.gbxApplicant2.Size = New System.Drawing.Size(218, 427)
        Me.gbxApplicant2.TabIndex = 2
        Me.gbxApplicant2.TabStop = False
        Me.gbxApplicant2.Text = "Applicant 2"
        Me.gbxApplicant2.Visible = False
        '
        'optWorkIncome2
        '
        Me.optWorkIncome2.BackColor = System.Drawing.Color.Transparent
        Me.optWorkIncome2.HideDontKnowOption = True
        Me.optWorkIncome2.Location = New System.Drawing.Point(9, 45)
        Me.optWorkIncome2.Name = "optWorkIncome2"
        Me.optWorkIncome2.Size = New System.Drawing.Size(183, 17)
        Me.optWorkIncome2.TabIndex = 1
        '
        'ButtonQuote2
        '
        Me.ButtonQuote2.Location = New System.Drawing.Point(9, 369)
        Me.ButtonQuote2.Name = "ButtonQuote2"
        Me.ButtonQuote2.Size = New System.Drawing.Size(75, 23)
        Me.ButtonQuote2.TabIndex = 11
        Me.ButtonQuote2.Text = "Quote"
        Me.ButtonQuote2.UseVisualStyleBackColor = True
        '
        'optMoreMaterialFacts2
        '
        Me.optMoreMaterialFacts2.BackColor = System.Drawing.Color.Transparent
        Me.optMoreMaterialFacts2.Location = New System.Drawing.Point(9, 347)
        Me.optMoreMaterialFacts2.Name = "optMoreMaterialFacts2"
        Me.optMoreMaterialFacts2.NotesDescription = "Material Facts"
        Me.optMoreMaterialFacts2.NotesRef = "PPIMFNote2"
        Me.optMoreMaterialFacts2.SalesInfoUID = Nothing
        Me.optMoreMaterialFacts2.Size = New System.Drawing.Size(164, 16)
        Me.optMoreMaterialFacts2.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(87, 323)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 145
        Me.Label2.Text = "Days"
        '
        'cboDeferred2
        '
        Me.cboDeferred2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeferred2.Items.AddRange(New Object() {"30", "60", "90"})
        Me.cboDeferred2.Location = New System.Drawing.Point(9, 320)
        Me.cboDeferred2.Name = "cboDeferred2"
        Me.cboDeferred2.Size = New System.Drawing.Size(46, 21)
        Me.cboDeferred2.TabIndex = 9
        '
        'numASUTerm2
        '
        Me.numASUTerm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUTerm2.Location = New System.Drawing.Point(9, 294)
        Me.numASUTerm2.MaxLength = 2
        Me.numASUTerm2.Name = "numASUTerm2"
        Me.numASUTerm2.Readonly = False
        Me.numASUTerm2.Size = New System.Drawing.Size(29, 20)
        Me.numASUTerm2.TabIndex = 8
        Me.numASUTerm2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUTerm2.Value = Nothing
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(87, 295)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 142
        Me.Label5.Text = "Years"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboASUFrequency2
        '
        Me.cboASUFrequency2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUFrequency2.Items.AddRange(New Object() {"Monthly", "Quarterly", "Annually"})
        Me.cboASUFrequency2.Location = New System.Drawing.Point(9, 267)
        Me.cboASUFrequency2.Name = "cboASUFrequency2"
        Me.cboASUFrequency2.Size = New System.Drawing.Size(112, 21)
        Me.cboASUFrequency2.TabIndex = 7
        '
        'numASUBenefit2
        '
        Me.numASUBenefit2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numASUBenefit2.Location = New System.Drawing.Point(9, 214)
        Me.numASUBenefit2.MaxLength = 8
        Me.numASUBenefit2.Name = "numASUBenefit2"
        Me.numASUBenefit2.Readonly = False
        Me.numASUBenefit2.Size = New System.Drawing.Size(81, 20)
        Me.numASUBenefit2.TabIndex = 6
        Me.numASUBenefit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numASUBenefit2.Value = Nothing
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(9, 172)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(170, 1)
        Me.Label13.TabIndex = 137
        '
        'cboASUType2
        '
        Me.cboASUType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboASUType2.Items.AddRange(New Object() {"ASU", "Acc & Sick", "Un only"})
        Me.cboASUType2.Location = New System.Drawing.Point(9, 187)
        Me.cboASUType2.Name = "cboASUType2"
        Me.cboASUType2.Size = New System.Drawing.Size(112, 21)
        Me.cboASUType2.TabIndex = 5
        '
        'txtIncomeSource2
        '
        Me.txtIncomeSource2.Enabled = False
        Me.txtIncomeSource2.Location = New System.Drawing.Point(9, 115)
        Me.txtIncomeSource2.MaxLength = 150
        Me.txtIncomeSource2.Multiline = True
        Me.txtIncomeSource2.Name = "txtIncomeSource2"
        Me.txtIncomeSource2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIncomeSource2.Size = New System.Drawing.Size(170, 44)
        Me.txtIncomeSource2.TabIndex = 4
        Me.txtIncomeSource2.Visible = False
        '
        'numIncomeLength2
        '
        Me.numIncomeLength2.Enabled = False
        Me.numIncomeLength2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIncomeLength2.Location = New System.Drawing.Point(9, 91)
        Me.numIncomeLength2.LostFocusFormat = "0"
        Me.numIncomeLength2.MaxLength = 4
        Me.numIncomeLength2.Name = "numIncomeLength2"
        Me.numIncomeLength2.Readonly = False
        Me.numIncomeLength2.Size = New System.Drawing.Size(46, 20)
        Me.numIncomeLength2.TabIndex = 3
        Me.numIncomeLength2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIncomeLength2.Value = Nothing
        Me.numIncomeLength2.Visible = False
        '
        'lblMonths2
        '
        Me.lblMonths2.Enabled = False
        Me.lblMonths2.Location = New System.Drawing.Point(86, 92)
        Me.lblMonths2.Name = "lblMonths2"
        Me.lblMonths2.Size = New System.Drawing.Size(57, 16)
        Me.lblMonths2.TabIndex = 133
        Me.lblMonths2.Text = "Months"
        Me.lblMonths2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonths2.Visible = False
        '
        'numIncome2
        '
        Me.numIncome2.Enabled = False
        Me.numIncome2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIncome2.Location = New System.Drawing.Point(9, 67)
        Me.numIncome2.MaxLength = 8
        Me.numIncome2.Name = "numIncome2"
        Me.numIncome2.Readonly = False
        Me.numIncome2.Size = New System.Drawing.Size(81, 20)
        Me.numIncome2.TabIndex = 2
        Me.numIncome2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIncome2.Value = Nothing
        Me.numIncome2.Visible = False
        '
        'numCoverTerm2
        '
        Me.numCoverTerm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numCoverTerm2.Location = New System.Drawing.Point(9, 19)
        Me.numCoverTerm2.Name = "numCoverTerm2"
        Me.numCoverTerm2.Readonly = False
        Me.numCoverTerm2.Size = New System.Drawing.Size(29, 20)
        Me.numCoverTerm2.TabIndex = 0
        Me.numCoverTerm2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCoverTerm2.Value = Nothing
        '
        'LabelCoverYears2
        '
        Me.LabelCoverYears2.Location = New System.Drawing.Point(87, 20)
        Me.LabelCoverYears2.Name = "LabelCoverYears2"
        Me.LabelCoverYears2.Size = New System.Drawing.Size(40, 16)
        Me.LabelCoverYears2.TabIndex = 129
        Me.LabelCoverYears2.Text = "Years"
        Me.LabelCoverYears2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelExistingASU
        '
        Me.LabelExistingASU.Location = New System.Drawing.Point(2, 433)
        Me.LabelExistingASU.Name = "LabelExistingASU"
        Me.LabelExistingASU.Size = New System.Drawing.Size(306, 27)
        Me.LabelExistingASU.TabIndex = 138
        Me.LabelExistingASU.Text = "Do you have any existing accident, sickness and unemployment or income protection" & _
            " cover in place already?"
        Me.LabelExistingASU.Visible = False
        '
        'LanvalorExplanationLabel
        '
        Me.LanvalorExplanationLabel.AutoSize = True
        Me.LanvalorExplanationLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LanvalorExplanationLabel.Location = New System.Drawing.Point(170, 474)
        Me.LanvalorExplanationLabel.Name = "LanvalorExplanationLabel"
        Me.LanvalorExplanationLabel.Size = New System.Drawing.Size(424, 26)
        Me.LanvalorExplanationLabel.TabIndex = 139
        Me.LanvalorExplanationLabel.Text = "I have explained the effects of income support – mortgage interest." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please check to ensure th" & _
            "at the customer(s) are eligible for ASU before recommending it." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LanvalorExplanationLabel.Visible = False
        '
        'optExistingASU
        '
        Me.optExistingASU.BackColor = System.Drawing.Color.Transparent
        Me.optExistingASU.Enabled = False
        Me.optExistingASU.Location = New System.Drawing.Point(314, 444)
        Me.optExistingASU.Name = "optExistingASU"
        Me.optExistingASU.Size = New System.Drawing.Size(96, 16)
        Me.optExistingASU.TabIndex = 3
        Me.optExistingASU.Visible = False
        '
        'PPI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LanvalorExplanationLabel)
        Me.Controls.Add(Me.cboProtectFor)
        Me.Controls.Add(Me.optExistingASU)
        Me.Controls.Add(Me.LabelExistingASU)
        Me.Controls.Add(Me.gbxApplicant2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblApp1Percent)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblIncomeSource)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lblIncomeLength)
        Me.Controls.Add(Me.lblIncome)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.gbxApplicant1)
        Me.Controls.Add(Me.lblProtectFor)
        Me.Name = "PPI"
        Me.Size = New System.Drawing.Size(755, 518)
        Me.gbxApplicant1.ResumeLayout(False)
        Me.gbxApplicant1.PerformLayout()
        Me.gbxApplicant2.ResumeLayout(False)
        Me.gbxApplicant2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboProtectFor As System.Windows.Forms.ComboBox
    Friend WithEvents lblProtectFor As System.Windows.Forms.Label
    Friend WithEvents gbxApplicant1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblIncomeLength As System.Windows.Forms.Label
    Friend WithEvents lblIncome As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblIncomeSource As System.Windows.Forms.Label
    Friend WithEvents txtIncomeSource1 As System.Windows.Forms.TextBox
    Friend WithEvents numIncomeLength1 As NumberBox
    Friend WithEvents lblMonths1 As System.Windows.Forms.Label
    Friend WithEvents numIncome1 As NumberBox
    Friend WithEvents numCoverTerm1 As NumberBox
    Friend WithEvents LabelCoverYears1 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboASUType1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents numASUBenefit1 As NumberBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numApp1Percent As NumberBox
    Private WithEvents lblApp1Percent As System.Windows.Forms.Label
    Friend WithEvents cboASUFrequency1 As System.Windows.Forms.ComboBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numASUTerm1 As NumberBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboDeferred1 As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optMoreMaterialFacts1 As crm.OptMore
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbxApplicant2 As System.Windows.Forms.GroupBox
    Friend WithEvents optMoreMaterialFacts2 As crm.OptMore
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboDeferred2 As System.Windows.Forms.ComboBox
    Friend WithEvents numASUTerm2 As NumberBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboASUFrequency2 As System.Windows.Forms.ComboBox
    Friend WithEvents numASUBenefit2 As NumberBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboASUType2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtIncomeSource2 As System.Windows.Forms.TextBox
    Friend WithEvents numIncomeLength2 As NumberBox
    Friend WithEvents lblMonths2 As System.Windows.Forms.Label
    Friend WithEvents numIncome2 As NumberBox
    Friend WithEvents numCoverTerm2 As NumberBox
    Friend WithEvents LabelCoverYears2 As System.Windows.Forms.Label
    Friend WithEvents ButtonQuote1 As System.Windows.Forms.Button
    Friend WithEvents ButtonQuote2 As System.Windows.Forms.Button
    Friend WithEvents optWorkIncome1 As crm.OptionYesNoDontKnow
    Friend WithEvents LabelExistingASU As System.Windows.Forms.Label
    Friend WithEvents optExistingASU As crm.OptionYesNo
    Friend WithEvents optWorkIncome2 As crm.OptionYesNoDontKnow
    Friend WithEvents LanvalorExplanationLabel As System.Windows.Forms.Label

End Class
End Namespace
