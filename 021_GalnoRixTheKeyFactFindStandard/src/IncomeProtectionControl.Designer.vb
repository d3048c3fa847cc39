Namespace Insurance
Partial Class IncomeProtectionControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnNotes = New System.Windows.Forms.Button
        Me.chkIncomeProtReq = New System.Windows.Forms.CheckBox
        Me.cboIPfor = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.optIPrecIncome = New crm.OptionYesNo
        Me.lblUnableToWork = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblHowMuch = New System.Windows.Forms.Label
        Me.lblWhereFrom = New System.Windows.Forms.Label
        Me.txtIPSource = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.grpIncomeProt = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelExistProt = New System.Windows.Forms.Label
        Me.optIPExistProt = New crm.OptionYesNoDontKnow
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblPremiumIncrease = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblIncrease = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblHowLong = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.App2IPGroupBox = New System.Windows.Forms.GroupBox
        Me.cboFreq2 = New System.Windows.Forms.ComboBox
        Me.optIPMaterialFacts2 = New crm.OptMore
        Me.optIPPremiumIncrease2 = New crm.OptionYesNo
        Me.cboIPDeferred2 = New System.Windows.Forms.ComboBox
        Me.cboIPIncrease2 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.optIPGura2 = New crm.OptionYesNo
        Me.optIPWaiver2 = New crm.OptionYesNo
        Me.txtIPSource2 = New System.Windows.Forms.TextBox
        Me.txtIPHobbies2 = New System.Windows.Forms.TextBox
        Me.cboIPBasis2 = New System.Windows.Forms.ComboBox
        Me.numIPHowLong2 = New crm.NumberBox
        Me.numIPHowMuch2 = New crm.NumberBox
        Me.numIPCover2 = New crm.NumberBox
        Me.optIPrecIncome2 = New crm.OptionYesNo
        Me.IPQuote2Button = New System.Windows.Forms.Button
        Me.lblMonths2 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.numIPYears2 = New crm.NumberBox
        Me.App1IPGroupBox = New System.Windows.Forms.GroupBox
        Me.cboFreq1 = New System.Windows.Forms.ComboBox
        Me.optIPMaterialFacts = New crm.OptMore
        Me.cboIPDeferred = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.optIPWaiver = New crm.OptionYesNo
        Me.txtIPHobbies = New System.Windows.Forms.TextBox
        Me.optIPPremiumIncrease = New crm.OptionYesNo
        Me.optIPGura = New crm.OptionYesNo
        Me.cboIPIncrease = New System.Windows.Forms.ComboBox
        Me.cboIPBasis = New System.Windows.Forms.ComboBox
        Me.numIPHowLong = New crm.NumberBox
        Me.numIPHowMuch = New crm.NumberBox
        Me.numIPCover = New crm.NumberBox
        Me.IPQuote1Button = New System.Windows.Forms.Button
        Me.lblMonths = New System.Windows.Forms.Label
        Me.numIPYears = New crm.NumberBox
        Me.grpIncomeProt.SuspendLayout()
        Me.App2IPGroupBox.SuspendLayout()
        Me.App1IPGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnNotes
        '
        Me.btnNotes.Location = New System.Drawing.Point(640, 422)
        Me.btnNotes.Name = "btnNotes"
        Me.btnNotes.Size = New System.Drawing.Size(72, 22)
        Me.btnNotes.TabIndex = 4
        Me.btnNotes.Text = "Notes"
        '
        'chkIncomeProtReq
        '
        Me.chkIncomeProtReq.Location = New System.Drawing.Point(16, 0)
        Me.chkIncomeProtReq.Name = "chkIncomeProtReq"
        Me.chkIncomeProtReq.Size = New System.Drawing.Size(214, 16)
        Me.chkIncomeProtReq.TabIndex = 0
        Me.chkIncomeProtReq.Text = "Income Protection (PHI) is required"
        '
        'cboIPfor
        '
        Me.cboIPfor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIPfor.Items.AddRange(New Object() {"1st App", "2nd App", "Both"})
        Me.cboIPfor.Location = New System.Drawing.Point(165, 16)
        Me.cboIPfor.Name = "cboIPfor"
        Me.cboIPfor.Size = New System.Drawing.Size(112, 21)
        Me.cboIPfor.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(15, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(146, 16)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Who is the protection for?"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optIPrecIncome
        '
        Me.optIPrecIncome.BackColor = System.Drawing.Color.Transparent
        Me.optIPrecIncome.Location = New System.Drawing.Point(4, 96)
        Me.optIPrecIncome.Name = "optIPrecIncome"
        Me.optIPrecIncome.Size = New System.Drawing.Size(120, 16)
        Me.optIPrecIncome.TabIndex = 3
        '
        'lblUnableToWork
        '
        Me.lblUnableToWork.Location = New System.Drawing.Point(24, 113)
        Me.lblUnableToWork.Name = "lblUnableToWork"
        Me.lblUnableToWork.Size = New System.Drawing.Size(278, 16)
        Me.lblUnableToWork.TabIndex = 54
        Me.lblUnableToWork.Text = "If unable to work would you still receive an income?"
        Me.lblUnableToWork.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(-11, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(313, 16)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Term of benefit"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHowMuch
        '
        Me.lblHowMuch.Location = New System.Drawing.Point(22, 130)
        Me.lblHowMuch.Name = "lblHowMuch"
        Me.lblHowMuch.Size = New System.Drawing.Size(280, 16)
        Me.lblHowMuch.TabIndex = 55
        Me.lblHowMuch.Text = "If yes How much would you receive?"
        Me.lblHowMuch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHowMuch.Visible = False
        '
        'lblWhereFrom
        '
        Me.lblWhereFrom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWhereFrom.Location = New System.Drawing.Point(104, 177)
        Me.lblWhereFrom.Name = "lblWhereFrom"
        Me.lblWhereFrom.Size = New System.Drawing.Size(198, 16)
        Me.lblWhereFrom.TabIndex = 56
        Me.lblWhereFrom.Text = "What is the source of the Income?"
        Me.lblWhereFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIPSource
        '
        Me.txtIPSource.Location = New System.Drawing.Point(5, 162)
        Me.txtIPSource.MaxLength = 150
        Me.txtIPSource.Multiline = True
        Me.txtIPSource.Name = "txtIPSource"
        Me.txtIPSource.Size = New System.Drawing.Size(164, 21)
        Me.txtIPSource.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(72, 71)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 72
        Me.Label13.Text = "years"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpIncomeProt
        '
        Me.grpIncomeProt.Controls.Add(Me.cboIPfor)
        Me.grpIncomeProt.Controls.Add(Me.Label1)
        Me.grpIncomeProt.Controls.Add(Me.LabelExistProt)
        Me.grpIncomeProt.Controls.Add(Me.btnNotes)
        Me.grpIncomeProt.Controls.Add(Me.optIPExistProt)
        Me.grpIncomeProt.Controls.Add(Me.Label21)
        Me.grpIncomeProt.Controls.Add(Me.Label22)
        Me.grpIncomeProt.Controls.Add(Me.Label23)
        Me.grpIncomeProt.Controls.Add(Me.Label24)
        Me.grpIncomeProt.Controls.Add(Me.lblPremiumIncrease)
        Me.grpIncomeProt.Controls.Add(Me.Label19)
        Me.grpIncomeProt.Controls.Add(Me.lblIncrease)
        Me.grpIncomeProt.Controls.Add(Me.Label18)
        Me.grpIncomeProt.Controls.Add(Me.lblWhereFrom)
        Me.grpIncomeProt.Controls.Add(Me.lblHowLong)
        Me.grpIncomeProt.Controls.Add(Me.lblHowMuch)
        Me.grpIncomeProt.Controls.Add(Me.Label14)
        Me.grpIncomeProt.Controls.Add(Me.App2IPGroupBox)
        Me.grpIncomeProt.Controls.Add(Me.App1IPGroupBox)
        Me.grpIncomeProt.Controls.Add(Me.Label5)
        Me.grpIncomeProt.Controls.Add(Me.lblUnableToWork)
        Me.grpIncomeProt.Controls.Add(Me.Label12)
        Me.grpIncomeProt.Enabled = False
        Me.grpIncomeProt.Location = New System.Drawing.Point(0, 0)
        Me.grpIncomeProt.Name = "grpIncomeProt"
        Me.grpIncomeProt.Size = New System.Drawing.Size(718, 472)
        Me.grpIncomeProt.TabIndex = 1
        Me.grpIncomeProt.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(29, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(273, 16)
        Me.Label1.TabIndex = 136
        Me.Label1.Text = "Frequency"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelExistProt
        '
        Me.LabelExistProt.Location = New System.Drawing.Point(16, 417)
        Me.LabelExistProt.Name = "LabelExistProt"
        Me.LabelExistProt.Size = New System.Drawing.Size(342, 27)
        Me.LabelExistProt.TabIndex = 135
        Me.LabelExistProt.Text = "Do you have any existing income protection cover in place already?"
        Me.LabelExistProt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optIPExistProt
        '
        Me.optIPExistProt.BackColor = System.Drawing.Color.Transparent
        Me.optIPExistProt.HideDontKnowOption = False
        Me.optIPExistProt.Location = New System.Drawing.Point(363, 422)
        Me.optIPExistProt.Name = "optIPExistProt"
        Me.optIPExistProt.Size = New System.Drawing.Size(189, 16)
        Me.optIPExistProt.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(-6, 332)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(308, 16)
        Me.Label21.TabIndex = 110
        Me.Label21.Text = "Do you require Waiver of Premium?"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(20, 312)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(282, 16)
        Me.Label22.TabIndex = 111
        Me.Label22.Text = "What deferred period is required? "
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(-6, 365)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(308, 33)
        Me.Label23.TabIndex = 108
        Me.Label23.Text = "Are there any material facts that should be disclosed relating to any medical con" & _
            "ditions, claims history etc? "
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(-6, 350)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(308, 16)
        Me.Label24.TabIndex = 109
        Me.Label24.Text = "Hazardous Pursuits (including hobbies)?"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPremiumIncrease
        '
        Me.lblPremiumIncrease.Location = New System.Drawing.Point(-6, 279)
        Me.lblPremiumIncrease.Name = "lblPremiumIncrease"
        Me.lblPremiumIncrease.Size = New System.Drawing.Size(308, 30)
        Me.lblPremiumIncrease.TabIndex = 107
        Me.lblPremiumIncrease.Text = "If NO to certainty of premium do you understand that premiums may increase when t" & _
            "hey are reviewed?"
        Me.lblPremiumIncrease.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPremiumIncrease.Visible = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(-3, 249)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(305, 30)
        Me.Label19.TabIndex = 106
        Me.Label19.Text = "Do you want the certainty of knowing the cost of cover does not change throughout" & _
            " the term? (Guaranteed Premiums)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIncrease
        '
        Me.lblIncrease.Location = New System.Drawing.Point(80, 223)
        Me.lblIncrease.Name = "lblIncrease"
        Me.lblIncrease.Size = New System.Drawing.Size(222, 26)
        Me.lblIncrease.TabIndex = 105
        Me.lblIncrease.Text = "If cover required is Increasing by how much? If % by how much?"
        Me.lblIncrease.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIncrease.Visible = False
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(32, 202)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(270, 16)
        Me.Label18.TabIndex = 104
        Me.Label18.Text = "What basis of cover?"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHowLong
        '
        Me.lblHowLong.Location = New System.Drawing.Point(122, 153)
        Me.lblHowLong.Name = "lblHowLong"
        Me.lblHowLong.Size = New System.Drawing.Size(180, 16)
        Me.lblHowLong.TabIndex = 55
        Me.lblHowLong.Text = "For how long?"
        Me.lblHowLong.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHowLong.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(29, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(273, 16)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = "What level of income would be required £"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'App2IPGroupBox
        '
        Me.App2IPGroupBox.Controls.Add(Me.cboFreq2)
        Me.App2IPGroupBox.Controls.Add(Me.optIPMaterialFacts2)
        Me.App2IPGroupBox.Controls.Add(Me.optIPPremiumIncrease2)
        Me.App2IPGroupBox.Controls.Add(Me.cboIPDeferred2)
        Me.App2IPGroupBox.Controls.Add(Me.cboIPIncrease2)
        Me.App2IPGroupBox.Controls.Add(Me.Label26)
        Me.App2IPGroupBox.Controls.Add(Me.optIPGura2)
        Me.App2IPGroupBox.Controls.Add(Me.optIPWaiver2)
        Me.App2IPGroupBox.Controls.Add(Me.txtIPSource2)
        Me.App2IPGroupBox.Controls.Add(Me.txtIPHobbies2)
        Me.App2IPGroupBox.Controls.Add(Me.cboIPBasis2)
        Me.App2IPGroupBox.Controls.Add(Me.numIPHowLong2)
        Me.App2IPGroupBox.Controls.Add(Me.numIPHowMuch2)
        Me.App2IPGroupBox.Controls.Add(Me.numIPCover2)
        Me.App2IPGroupBox.Controls.Add(Me.optIPrecIncome2)
        Me.App2IPGroupBox.Controls.Add(Me.IPQuote2Button)
        Me.App2IPGroupBox.Controls.Add(Me.lblMonths2)
        Me.App2IPGroupBox.Controls.Add(Me.Label20)
        Me.App2IPGroupBox.Controls.Add(Me.numIPYears2)
        Me.App2IPGroupBox.Enabled = False
        Me.App2IPGroupBox.Location = New System.Drawing.Point(514, 17)
        Me.App2IPGroupBox.Name = "App2IPGroupBox"
        Me.App2IPGroupBox.Size = New System.Drawing.Size(200, 399)
        Me.App2IPGroupBox.TabIndex = 2
        Me.App2IPGroupBox.TabStop = False
        Me.App2IPGroupBox.Text = "Applicant 2"
        '
        'cboFreq2
        '
        Me.cboFreq2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFreq2.FormattingEnabled = True
        Me.cboFreq2.Items.AddRange(New Object() {"", "Monthly", "Quarterly", "Annually"})
        Me.cboFreq2.Location = New System.Drawing.Point(5, 45)
        Me.cboFreq2.Name = "cboFreq2"
        Me.cboFreq2.Size = New System.Drawing.Size(121, 21)
        Me.cboFreq2.TabIndex = 1
        '
        'optIPMaterialFacts2
        '
        Me.optIPMaterialFacts2.BackColor = System.Drawing.Color.Transparent
        Me.optIPMaterialFacts2.Location = New System.Drawing.Point(5, 357)
        Me.optIPMaterialFacts2.Name = "optIPMaterialFacts2"
        Me.optIPMaterialFacts2.NotesDescription = "Material Facts"
        Me.optIPMaterialFacts2.NotesRef = "IPMFNote2"
        Me.optIPMaterialFacts2.SalesInfoUID = Nothing
        Me.optIPMaterialFacts2.Size = New System.Drawing.Size(164, 16)
        Me.optIPMaterialFacts2.TabIndex = 14
        '
        'optIPPremiumIncrease2
        '
        Me.optIPPremiumIncrease2.BackColor = System.Drawing.Color.Transparent
        Me.optIPPremiumIncrease2.Enabled = False
        Me.optIPPremiumIncrease2.Location = New System.Drawing.Point(6, 271)
        Me.optIPPremiumIncrease2.Name = "optIPPremiumIncrease2"
        Me.optIPPremiumIncrease2.Size = New System.Drawing.Size(96, 16)
        Me.optIPPremiumIncrease2.TabIndex = 10
        Me.optIPPremiumIncrease2.Visible = False
        '
        'cboIPDeferred2
        '
        Me.cboIPDeferred2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIPDeferred2.Items.AddRange(New Object() {"4", "13", "26", "52", "104"})
        Me.cboIPDeferred2.Location = New System.Drawing.Point(5, 292)
        Me.cboIPDeferred2.Name = "cboIPDeferred2"
        Me.cboIPDeferred2.Size = New System.Drawing.Size(56, 21)
        Me.cboIPDeferred2.TabIndex = 11
        '
        'cboIPIncrease2
        '
        Me.cboIPIncrease2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIPIncrease2.Enabled = False
        Me.cboIPIncrease2.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.cboIPIncrease2.Location = New System.Drawing.Point(6, 214)
        Me.cboIPIncrease2.Name = "cboIPIncrease2"
        Me.cboIPIncrease2.Size = New System.Drawing.Size(80, 21)
        Me.cboIPIncrease2.TabIndex = 8
        Me.cboIPIncrease2.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(88, 296)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 13)
        Me.Label26.TabIndex = 80
        Me.Label26.Text = "weeks"
        '
        'optIPGura2
        '
        Me.optIPGura2.BackColor = System.Drawing.Color.Transparent
        Me.optIPGura2.Location = New System.Drawing.Point(6, 245)
        Me.optIPGura2.Name = "optIPGura2"
        Me.optIPGura2.Size = New System.Drawing.Size(96, 16)
        Me.optIPGura2.TabIndex = 9
        '
        'optIPWaiver2
        '
        Me.optIPWaiver2.BackColor = System.Drawing.Color.Transparent
        Me.optIPWaiver2.Location = New System.Drawing.Point(6, 315)
        Me.optIPWaiver2.Name = "optIPWaiver2"
        Me.optIPWaiver2.Size = New System.Drawing.Size(96, 16)
        Me.optIPWaiver2.TabIndex = 12
        '
        'txtIPSource2
        '
        Me.txtIPSource2.Location = New System.Drawing.Point(6, 163)
        Me.txtIPSource2.MaxLength = 150
        Me.txtIPSource2.Multiline = True
        Me.txtIPSource2.Name = "txtIPSource2"
        Me.txtIPSource2.Size = New System.Drawing.Size(164, 21)
        Me.txtIPSource2.TabIndex = 6
        '
        'txtIPHobbies2
        '
        Me.txtIPHobbies2.Location = New System.Drawing.Point(6, 334)
        Me.txtIPHobbies2.MaxLength = 150
        Me.txtIPHobbies2.Multiline = True
        Me.txtIPHobbies2.Name = "txtIPHobbies2"
        Me.txtIPHobbies2.Size = New System.Drawing.Size(159, 20)
        Me.txtIPHobbies2.TabIndex = 13
        '
        'cboIPBasis2
        '
        Me.cboIPBasis2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIPBasis2.Items.AddRange(New Object() {"Level", "Decreasing", "Increasing"})
        Me.cboIPBasis2.Location = New System.Drawing.Point(6, 188)
        Me.cboIPBasis2.Name = "cboIPBasis2"
        Me.cboIPBasis2.Size = New System.Drawing.Size(120, 21)
        Me.cboIPBasis2.TabIndex = 7
        '
        'numIPHowLong2
        '
        Me.numIPHowLong2.Enabled = False
        Me.numIPHowLong2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIPHowLong2.Location = New System.Drawing.Point(6, 139)
        Me.numIPHowLong2.MaxLength = 3
        Me.numIPHowLong2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIPHowLong2.Name = "numIPHowLong2"
        Me.numIPHowLong2.Readonly = False
        Me.numIPHowLong2.Size = New System.Drawing.Size(37, 20)
        Me.numIPHowLong2.TabIndex = 5
        Me.numIPHowLong2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIPHowLong2.Value = Nothing
        Me.numIPHowLong2.Visible = False
        '
        'numIPHowMuch2
        '
        Me.numIPHowMuch2.Enabled = False
        Me.numIPHowMuch2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIPHowMuch2.Location = New System.Drawing.Point(6, 116)
        Me.numIPHowMuch2.MaxLength = 8
        Me.numIPHowMuch2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIPHowMuch2.Name = "numIPHowMuch2"
        Me.numIPHowMuch2.Readonly = False
        Me.numIPHowMuch2.Size = New System.Drawing.Size(99, 20)
        Me.numIPHowMuch2.TabIndex = 4
        Me.numIPHowMuch2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIPHowMuch2.Value = Nothing
        Me.numIPHowMuch2.Visible = False
        '
        'numIPCover2
        '
        Me.numIPCover2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIPCover2.Location = New System.Drawing.Point(5, 18)
        Me.numIPCover2.MaxLength = 8
        Me.numIPCover2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIPCover2.Name = "numIPCover2"
        Me.numIPCover2.Readonly = False
        Me.numIPCover2.Size = New System.Drawing.Size(99, 20)
        Me.numIPCover2.TabIndex = 0
        Me.numIPCover2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIPCover2.Value = Nothing
        '
        'optIPrecIncome2
        '
        Me.optIPrecIncome2.BackColor = System.Drawing.Color.Transparent
        Me.optIPrecIncome2.Location = New System.Drawing.Point(6, 96)
        Me.optIPrecIncome2.Name = "optIPrecIncome2"
        Me.optIPrecIncome2.Size = New System.Drawing.Size(120, 16)
        Me.optIPrecIncome2.TabIndex = 3
        '
        'IPQuote2Button
        '
        Me.IPQuote2Button.AutoSize = True
        Me.IPQuote2Button.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IPQuote2Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPQuote2Button.Location = New System.Drawing.Point(5, 375)
        Me.IPQuote2Button.Name = "IPQuote2Button"
        Me.IPQuote2Button.Size = New System.Drawing.Size(46, 23)
        Me.IPQuote2Button.TabIndex = 15
        Me.IPQuote2Button.Text = "Quote"
        Me.IPQuote2Button.UseVisualStyleBackColor = True
        '
        'lblMonths2
        '
        Me.lblMonths2.AutoSize = True
        Me.lblMonths2.Location = New System.Drawing.Point(64, 141)
        Me.lblMonths2.Name = "lblMonths2"
        Me.lblMonths2.Size = New System.Drawing.Size(41, 13)
        Me.lblMonths2.TabIndex = 72
        Me.lblMonths2.Text = "months"
        Me.lblMonths2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonths2.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(70, 73)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 72
        Me.Label20.Text = "years"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numIPYears2
        '
        Me.numIPYears2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIPYears2.Location = New System.Drawing.Point(5, 71)
        Me.numIPYears2.MaxLength = 2
        Me.numIPYears2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIPYears2.Name = "numIPYears2"
        Me.numIPYears2.Readonly = False
        Me.numIPYears2.Size = New System.Drawing.Size(33, 20)
        Me.numIPYears2.TabIndex = 2
        Me.numIPYears2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIPYears2.Value = Nothing
        '
        'App1IPGroupBox
        '
        Me.App1IPGroupBox.Controls.Add(Me.cboFreq1)
        Me.App1IPGroupBox.Controls.Add(Me.optIPMaterialFacts)
        Me.App1IPGroupBox.Controls.Add(Me.cboIPDeferred)
        Me.App1IPGroupBox.Controls.Add(Me.Label25)
        Me.App1IPGroupBox.Controls.Add(Me.optIPWaiver)
        Me.App1IPGroupBox.Controls.Add(Me.txtIPHobbies)
        Me.App1IPGroupBox.Controls.Add(Me.optIPPremiumIncrease)
        Me.App1IPGroupBox.Controls.Add(Me.optIPGura)
        Me.App1IPGroupBox.Controls.Add(Me.cboIPIncrease)
        Me.App1IPGroupBox.Controls.Add(Me.cboIPBasis)
        Me.App1IPGroupBox.Controls.Add(Me.txtIPSource)
        Me.App1IPGroupBox.Controls.Add(Me.numIPHowLong)
        Me.App1IPGroupBox.Controls.Add(Me.numIPHowMuch)
        Me.App1IPGroupBox.Controls.Add(Me.numIPCover)
        Me.App1IPGroupBox.Controls.Add(Me.optIPrecIncome)
        Me.App1IPGroupBox.Controls.Add(Me.IPQuote1Button)
        Me.App1IPGroupBox.Controls.Add(Me.lblMonths)
        Me.App1IPGroupBox.Controls.Add(Me.Label13)
        Me.App1IPGroupBox.Controls.Add(Me.numIPYears)
        Me.App1IPGroupBox.Location = New System.Drawing.Point(308, 17)
        Me.App1IPGroupBox.Name = "App1IPGroupBox"
        Me.App1IPGroupBox.Size = New System.Drawing.Size(200, 399)
        Me.App1IPGroupBox.TabIndex = 1
        Me.App1IPGroupBox.TabStop = False
        Me.App1IPGroupBox.Text = "Applicant 1"
        '
        'cboFreq1
        '
        Me.cboFreq1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFreq1.FormattingEnabled = True
        Me.cboFreq1.Items.AddRange(New Object() {"", "Monthly", "Quarterly", "Annually"})
        Me.cboFreq1.Location = New System.Drawing.Point(5, 45)
        Me.cboFreq1.Name = "cboFreq1"
        Me.cboFreq1.Size = New System.Drawing.Size(100, 21)
        Me.cboFreq1.TabIndex = 1
        '
        'optIPMaterialFacts
        '
        Me.optIPMaterialFacts.BackColor = System.Drawing.Color.Transparent
        Me.optIPMaterialFacts.Location = New System.Drawing.Point(4, 355)
        Me.optIPMaterialFacts.Name = "optIPMaterialFacts"
        Me.optIPMaterialFacts.NotesDescription = "Material Facts"
        Me.optIPMaterialFacts.NotesRef = "IPMFNote1"
        Me.optIPMaterialFacts.SalesInfoUID = Nothing
        Me.optIPMaterialFacts.Size = New System.Drawing.Size(164, 16)
        Me.optIPMaterialFacts.TabIndex = 14
        '
        'cboIPDeferred
        '
        Me.cboIPDeferred.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIPDeferred.Items.AddRange(New Object() {"4", "13", "26", "52", "104"})
        Me.cboIPDeferred.Location = New System.Drawing.Point(5, 292)
        Me.cboIPDeferred.Name = "cboIPDeferred"
        Me.cboIPDeferred.Size = New System.Drawing.Size(56, 21)
        Me.cboIPDeferred.TabIndex = 11
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(84, 296)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(38, 13)
        Me.Label25.TabIndex = 80
        Me.Label25.Text = "weeks"
        '
        'optIPWaiver
        '
        Me.optIPWaiver.BackColor = System.Drawing.Color.Transparent
        Me.optIPWaiver.Location = New System.Drawing.Point(5, 315)
        Me.optIPWaiver.Name = "optIPWaiver"
        Me.optIPWaiver.Size = New System.Drawing.Size(96, 16)
        Me.optIPWaiver.TabIndex = 12
        '
        'txtIPHobbies
        '
        Me.txtIPHobbies.Location = New System.Drawing.Point(5, 334)
        Me.txtIPHobbies.MaxLength = 150
        Me.txtIPHobbies.Multiline = True
        Me.txtIPHobbies.Name = "txtIPHobbies"
        Me.txtIPHobbies.Size = New System.Drawing.Size(159, 19)
        Me.txtIPHobbies.TabIndex = 13
        '
        'optIPPremiumIncrease
        '
        Me.optIPPremiumIncrease.BackColor = System.Drawing.Color.Transparent
        Me.optIPPremiumIncrease.Enabled = False
        Me.optIPPremiumIncrease.Location = New System.Drawing.Point(4, 271)
        Me.optIPPremiumIncrease.Name = "optIPPremiumIncrease"
        Me.optIPPremiumIncrease.Size = New System.Drawing.Size(96, 16)
        Me.optIPPremiumIncrease.TabIndex = 10
        Me.optIPPremiumIncrease.Visible = False
        '
        'optIPGura
        '
        Me.optIPGura.BackColor = System.Drawing.Color.Transparent
        Me.optIPGura.Location = New System.Drawing.Point(5, 245)
        Me.optIPGura.Name = "optIPGura"
        Me.optIPGura.Size = New System.Drawing.Size(96, 16)
        Me.optIPGura.TabIndex = 9
        '
        'cboIPIncrease
        '
        Me.cboIPIncrease.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIPIncrease.Enabled = False
        Me.cboIPIncrease.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.cboIPIncrease.Location = New System.Drawing.Point(5, 213)
        Me.cboIPIncrease.Name = "cboIPIncrease"
        Me.cboIPIncrease.Size = New System.Drawing.Size(80, 21)
        Me.cboIPIncrease.TabIndex = 8
        Me.cboIPIncrease.Visible = False
        '
        'cboIPBasis
        '
        Me.cboIPBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIPBasis.Items.AddRange(New Object() {"Level", "Decreasing", "Increasing"})
        Me.cboIPBasis.Location = New System.Drawing.Point(5, 187)
        Me.cboIPBasis.Name = "cboIPBasis"
        Me.cboIPBasis.Size = New System.Drawing.Size(120, 21)
        Me.cboIPBasis.TabIndex = 7
        '
        'numIPHowLong
        '
        Me.numIPHowLong.Enabled = False
        Me.numIPHowLong.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIPHowLong.Location = New System.Drawing.Point(5, 138)
        Me.numIPHowLong.MaxLength = 3
        Me.numIPHowLong.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIPHowLong.Name = "numIPHowLong"
        Me.numIPHowLong.Readonly = False
        Me.numIPHowLong.Size = New System.Drawing.Size(37, 20)
        Me.numIPHowLong.TabIndex = 5
        Me.numIPHowLong.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIPHowLong.Value = Nothing
        Me.numIPHowLong.Visible = False
        '
        'numIPHowMuch
        '
        Me.numIPHowMuch.Enabled = False
        Me.numIPHowMuch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIPHowMuch.Location = New System.Drawing.Point(5, 115)
        Me.numIPHowMuch.MaxLength = 8
        Me.numIPHowMuch.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIPHowMuch.Name = "numIPHowMuch"
        Me.numIPHowMuch.Readonly = False
        Me.numIPHowMuch.Size = New System.Drawing.Size(99, 20)
        Me.numIPHowMuch.TabIndex = 4
        Me.numIPHowMuch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIPHowMuch.Value = Nothing
        Me.numIPHowMuch.Visible = False
        '
        'numIPCover
        '
        Me.numIPCover.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIPCover.Location = New System.Drawing.Point(5, 19)
        Me.numIPCover.MaxLength = 8
        Me.numIPCover.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIPCover.Name = "numIPCover"
        Me.numIPCover.Readonly = False
        Me.numIPCover.Size = New System.Drawing.Size(99, 20)
        Me.numIPCover.TabIndex = 0
        Me.numIPCover.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIPCover.Value = Nothing
        '
        'IPQuote1Button
        '
        Me.IPQuote1Button.AutoSize = True
        Me.IPQuote1Button.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IPQuote1Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPQuote1Button.Location = New System.Drawing.Point(4, 376)
        Me.IPQuote1Button.Name = "IPQuote1Button"
        Me.IPQuote1Button.Size = New System.Drawing.Size(46, 23)
        Me.IPQuote1Button.TabIndex = 15
        Me.IPQuote1Button.Text = "Quote"
        Me.IPQuote1Button.UseVisualStyleBackColor = True
        '
        'lblMonths
        '
        Me.lblMonths.AutoSize = True
        Me.lblMonths.Location = New System.Drawing.Point(63, 141)
        Me.lblMonths.Name = "lblMonths"
        Me.lblMonths.Size = New System.Drawing.Size(41, 13)
        Me.lblMonths.TabIndex = 72
        Me.lblMonths.Text = "months"
        Me.lblMonths.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonths.Visible = False
        '
        'numIPYears
        '
        Me.numIPYears.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numIPYears.Location = New System.Drawing.Point(6, 70)
        Me.numIPYears.MaxLength = 2
        Me.numIPYears.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numIPYears.Name = "numIPYears"
        Me.numIPYears.Readonly = False
        Me.numIPYears.Size = New System.Drawing.Size(33, 20)
        Me.numIPYears.TabIndex = 2
        Me.numIPYears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numIPYears.Value = Nothing
        '
        'IncomeProtectionControl
        '
        Me.Controls.Add(Me.chkIncomeProtReq)
        Me.Controls.Add(Me.grpIncomeProt)
        Me.Name = "IncomeProtectionControl"
        Me.Size = New System.Drawing.Size(723, 483)
        Me.grpIncomeProt.ResumeLayout(False)
        Me.App2IPGroupBox.ResumeLayout(False)
        Me.App2IPGroupBox.PerformLayout()
        Me.App1IPGroupBox.ResumeLayout(False)
        Me.App1IPGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub 'InitializeComponent

    Friend WithEvents cboIPfor As System.Windows.Forms.ComboBox
    Private WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents optIPrecIncome As crm.OptionYesNo
    Private WithEvents lblUnableToWork As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numIPYears As crm.NumberBox
    Private WithEvents lblHowMuch As System.Windows.Forms.Label
    Private WithEvents lblWhereFrom As System.Windows.Forms.Label
    Friend WithEvents txtIPSource As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents grpIncomeProt As System.Windows.Forms.GroupBox
    Friend WithEvents App2IPGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents App1IPGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents numIPCover As crm.NumberBox
    Friend WithEvents numIPCover2 As crm.NumberBox
    Friend WithEvents optIPrecIncome2 As crm.OptionYesNo
    Private WithEvents lblHowLong As System.Windows.Forms.Label
    Friend WithEvents lblMonths2 As System.Windows.Forms.Label
    Friend WithEvents lblMonths As System.Windows.Forms.Label
    Friend WithEvents numIPHowLong2 As crm.NumberBox
    Friend WithEvents numIPHowLong As crm.NumberBox
    Friend WithEvents numIPHowMuch2 As crm.NumberBox
    Friend WithEvents numIPHowMuch As crm.NumberBox
    Friend WithEvents txtIPSource2 As System.Windows.Forms.TextBox
    Friend WithEvents lblIncrease As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboIPIncrease2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIPBasis2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIPIncrease As System.Windows.Forms.ComboBox
    Friend WithEvents cboIPBasis As System.Windows.Forms.ComboBox
    Friend WithEvents lblPremiumIncrease As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents optIPPremiumIncrease2 As crm.OptionYesNo
    Friend WithEvents optIPGura2 As crm.OptionYesNo
    Friend WithEvents optIPPremiumIncrease As crm.OptionYesNo
    Friend WithEvents optIPGura As crm.OptionYesNo
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents numIPYears2 As crm.NumberBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents optIPMaterialFacts2 As crm.OptMore
    Friend WithEvents cboIPDeferred2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents optIPWaiver2 As crm.OptionYesNo
    Friend WithEvents txtIPHobbies2 As System.Windows.Forms.TextBox
    Friend WithEvents optIPMaterialFacts As crm.OptMore
    Friend WithEvents cboIPDeferred As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents optIPWaiver As crm.OptionYesNo
    Friend WithEvents txtIPHobbies As System.Windows.Forms.TextBox
    Friend WithEvents IPQuote2Button As System.Windows.Forms.Button
    Friend WithEvents IPQuote1Button As System.Windows.Forms.Button
    Friend WithEvents LabelExistProt As System.Windows.Forms.Label
    Friend WithEvents optIPExistProt As crm.OptionYesNoDontKnow
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboFreq1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboFreq2 As System.Windows.Forms.ComboBox
    Friend WithEvents btnNotes As System.Windows.Forms.Button
    Friend WithEvents chkIncomeProtReq As System.Windows.Forms.CheckBox
End Class
End Namespace
