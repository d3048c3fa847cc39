Namespace Insurance
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CriticalIllness
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()

                RemoveHandler cboProtectFor.SelectedIndexChanged, AddressOf ProtectForComboBoxSelectedIndexChangedHandler
                RemoveHandler cboBasis1.SelectedIndexChanged, AddressOf BasisComboBoxSelectedIndexChangedHandler
                RemoveHandler cboBasis2.SelectedIndexChanged, AddressOf BasisComboBoxSelectedIndexChangedHandler

                RemoveHandler optGura1.ValueChanged, AddressOf GuraOptionYesNoValueChangedHandler
                RemoveHandler optGura2.ValueChanged, AddressOf GuraOptionYesNoValueChangedHandler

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
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblIncrease = New System.Windows.Forms.Label
        Me.lblPremiumIncrease = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbxApplicant1 = New System.Windows.Forms.GroupBox
        Me.ButtonQuote1 = New System.Windows.Forms.Button
        Me.optMoreMaterialFacts1 = New crm.OptMore
        Me.optMoreHealth1 = New crm.OptMore
        Me.optMoreSmoking1 = New crm.OptMore
        Me.optCICPermDis1 = New crm.OptionYesNo
        Me.optCICChildren1 = New crm.OptionYesNo
        Me.optCICBuyBack1 = New crm.OptionYesNo
        Me.optExtBenefits1 = New crm.OptionYesNo
        Me.optLimitedBenefits1 = New crm.OptionYesNo
        Me.optTerminalIllness1 = New crm.OptionYesNo
        Me.optWaiver1 = New crm.OptionYesNo
        Me.optPremiumIncrease1 = New crm.OptionYesNo
        Me.optGura1 = New crm.OptionYesNo
        Me.cboIncrease1 = New System.Windows.Forms.ComboBox
        Me.cboBasis1 = New System.Windows.Forms.ComboBox
        Me.numTermTerm1 = New crm.NumberBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.numTermCover1 = New crm.NumberBox
        Me.cboProtectWhat1 = New System.Windows.Forms.ComboBox
        Me.lblCICLtmBen = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblCICBuyBack = New System.Windows.Forms.Label
        Me.lblCICChildren = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.gbxApplicant2 = New System.Windows.Forms.GroupBox
        Me.ButtonQuote2 = New System.Windows.Forms.Button
        Me.optMoreMaterialFacts2 = New crm.OptMore
        Me.optMoreHealth2 = New crm.OptMore
        Me.optMoreSmoking2 = New crm.OptMore
        Me.optCICPermDis2 = New crm.OptionYesNo
        Me.optCICChildren2 = New crm.OptionYesNo
        Me.optCICBuyBack2 = New crm.OptionYesNo
        Me.optExtBenefits2 = New crm.OptionYesNo
        Me.optLimitedBenefits2 = New crm.OptionYesNo
        Me.optTerminalIllness2 = New crm.OptionYesNo
        Me.optWaiver2 = New crm.OptionYesNo
        Me.optPremiumIncrease2 = New crm.OptionYesNo
        Me.optGura2 = New crm.OptionYesNo
        Me.cboIncrease2 = New System.Windows.Forms.ComboBox
        Me.cboBasis2 = New System.Windows.Forms.ComboBox
        Me.numTermTerm2 = New crm.NumberBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.numTermCover2 = New crm.NumberBox
        Me.cboProtectWhat2 = New System.Windows.Forms.ComboBox
        Me.LabelExistCI = New System.Windows.Forms.Label
        Me.optExistCI = New crm.OptionYesNoDontKnow
        Me.gbxApplicant1.SuspendLayout()
        Me.gbxApplicant2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboProtectFor
        '
        Me.cboProtectFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProtectFor.Items.AddRange(New Object() {"1st App", "2nd App", "Joint", "Both"})
        Me.cboProtectFor.Location = New System.Drawing.Point(154, 2)
        Me.cboProtectFor.Name = "cboProtectFor"
        Me.cboProtectFor.Size = New System.Drawing.Size(82, 21)
        Me.cboProtectFor.TabIndex = 0
        '
        'lblProtectFor
        '
        Me.lblProtectFor.Location = New System.Drawing.Point(11, 3)
        Me.lblProtectFor.Name = "lblProtectFor"
        Me.lblProtectFor.Size = New System.Drawing.Size(145, 16)
        Me.lblProtectFor.TabIndex = 51
        Me.lblProtectFor.Text = "Who is the protection for?"
        Me.lblProtectFor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(-8, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(308, 16)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "What is the cover required to protect? "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(-8, 47)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(308, 16)
        Me.Label14.TabIndex = 98
        Me.Label14.Text = "What level of cover would be required £"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(-8, 71)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(308, 16)
        Me.Label23.TabIndex = 101
        Me.Label23.Text = "Over what period is cover required? "
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(-8, 140)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(308, 16)
        Me.Label11.TabIndex = 104
        Me.Label11.Text = "What basis of cover?"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIncrease
        '
        Me.lblIncrease.Enabled = False
        Me.lblIncrease.Location = New System.Drawing.Point(-8, 164)
        Me.lblIncrease.Name = "lblIncrease"
        Me.lblIncrease.Size = New System.Drawing.Size(308, 32)
        Me.lblIncrease.TabIndex = 109
        Me.lblIncrease.Text = "If cover required is Increasing by how much?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If % by how much?"
        Me.lblIncrease.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIncrease.Visible = False
        '
        'lblPremiumIncrease
        '
        Me.lblPremiumIncrease.Enabled = False
        Me.lblPremiumIncrease.Location = New System.Drawing.Point(-8, 226)
        Me.lblPremiumIncrease.Name = "lblPremiumIncrease"
        Me.lblPremiumIncrease.Size = New System.Drawing.Size(308, 30)
        Me.lblPremiumIncrease.TabIndex = 110
        Me.lblPremiumIncrease.Text = "If NO to certainty of premium do you understand that premiums may increase when t" & _
            "hey are reviewed? "
        Me.lblPremiumIncrease.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPremiumIncrease.Visible = False
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(-8, 195)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(308, 31)
        Me.Label18.TabIndex = 107
        Me.Label18.Text = "Do you want the certainty of knowing the cost of cover does not change throughout " & _
            "the term? (Guaranteed Premiums)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(-8, 279)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(308, 16)
        Me.Label21.TabIndex = 114
        Me.Label21.Text = "Do you require Terminal Illness Benefit?"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(-8, 257)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(308, 16)
        Me.Label20.TabIndex = 113
        Me.Label20.Text = "Do you require Waiver of Premium?"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(-8, 410)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(308, 34)
        Me.Label3.TabIndex = 118
        Me.Label3.Text = "Are there any material facts that should be disclosed relating to any medical con" & _
            "ditions, claims history etc? "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(-8, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(308, 16)
        Me.Label2.TabIndex = 123
        Me.Label2.Text = "Are you in good health?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(-8, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(308, 16)
        Me.Label1.TabIndex = 121
        Me.Label1.Text = "Have you smoked in the last 12 months?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbxApplicant1
        '
        Me.gbxApplicant1.Controls.Add(Me.ButtonQuote1)
        Me.gbxApplicant1.Controls.Add(Me.optMoreMaterialFacts1)
        Me.gbxApplicant1.Controls.Add(Me.optMoreHealth1)
        Me.gbxApplicant1.Controls.Add(Me.optMoreSmoking1)
        Me.gbxApplicant1.Controls.Add(Me.optCICPermDis1)
        Me.gbxApplicant1.Controls.Add(Me.optCICChildren1)
        Me.gbxApplicant1.Controls.Add(Me.optCICBuyBack1)
        Me.gbxApplicant1.Controls.Add(Me.optExtBenefits1)
        Me.gbxApplicant1.Controls.Add(Me.optLimitedBenefits1)
        Me.gbxApplicant1.Controls.Add(Me.optTerminalIllness1)
        Me.gbxApplicant1.Controls.Add(Me.optWaiver1)
        Me.gbxApplicant1.Controls.Add(Me.optPremiumIncrease1)
        Me.gbxApplicant1.Controls.Add(Me.optGura1)
        Me.gbxApplicant1.Controls.Add(Me.cboIncrease1)
        Me.gbxApplicant1.Controls.Add(Me.cboBasis1)
        Me.gbxApplicant1.Controls.Add(Me.numTermTerm1)
        Me.gbxApplicant1.Controls.Add(Me.Label24)
        Me.gbxApplicant1.Controls.Add(Me.numTermCover1)
        Me.gbxApplicant1.Controls.Add(Me.cboProtectWhat1)
        Me.gbxApplicant1.Location = New System.Drawing.Point(300, 3)
        Me.gbxApplicant1.Name = "gbxApplicant1"
        Me.gbxApplicant1.Size = New System.Drawing.Size(190, 458)
        Me.gbxApplicant1.TabIndex = 1
        Me.gbxApplicant1.TabStop = False
        Me.gbxApplicant1.Text = "Applicant 1"
        '
        'ButtonQuote1
        '
        Me.ButtonQuote1.AutoSize = True
        Me.ButtonQuote1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonQuote1.Location = New System.Drawing.Point(6, 431)
        Me.ButtonQuote1.Name = "ButtonQuote1"
        Me.ButtonQuote1.Size = New System.Drawing.Size(46, 23)
        Me.ButtonQuote1.TabIndex = 17
        Me.ButtonQuote1.Text = "Quote"
        Me.ButtonQuote1.UseVisualStyleBackColor = True
        '
        'optMoreMaterialFacts1
        '
        Me.optMoreMaterialFacts1.BackColor = System.Drawing.Color.Transparent
        Me.optMoreMaterialFacts1.Location = New System.Drawing.Point(6, 407)
        Me.optMoreMaterialFacts1.Name = "optMoreMaterialFacts1"
        Me.optMoreMaterialFacts1.NotesDescription = "Material Facts"
        Me.optMoreMaterialFacts1.NotesRef = "CIMFNote1"
        Me.optMoreMaterialFacts1.SalesInfoUID = Nothing
        Me.optMoreMaterialFacts1.Size = New System.Drawing.Size(164, 16)
        Me.optMoreMaterialFacts1.TabIndex = 16
        '
        'optMoreHealth1
        '
        Me.optMoreHealth1.BackColor = System.Drawing.Color.Transparent
        Me.optMoreHealth1.Location = New System.Drawing.Point(6, 115)
        Me.optMoreHealth1.Name = "optMoreHealth1"
        Me.optMoreHealth1.NotesDescription = "Good Health"
        Me.optMoreHealth1.NotesRef = "HealthNote1"
        Me.optMoreHealth1.SalesInfoUID = Nothing
        Me.optMoreHealth1.ShowMoreOnNo = True
        Me.optMoreHealth1.Size = New System.Drawing.Size(164, 16)
        Me.optMoreHealth1.TabIndex = 4
        '
        'optMoreSmoking1
        '
        Me.optMoreSmoking1.BackColor = System.Drawing.Color.Transparent
        Me.optMoreSmoking1.Location = New System.Drawing.Point(6, 93)
        Me.optMoreSmoking1.Name = "optMoreSmoking1"
        Me.optMoreSmoking1.NotesDescription = "Smoking"
        Me.optMoreSmoking1.NotesRef = "SmkNote1"
        Me.optMoreSmoking1.SalesInfoUID = Nothing
        Me.optMoreSmoking1.Size = New System.Drawing.Size(164, 16)
        Me.optMoreSmoking1.TabIndex = 3
        '
        'optCICPermDis1
        '
        Me.optCICPermDis1.BackColor = System.Drawing.Color.Transparent
        Me.optCICPermDis1.Location = New System.Drawing.Point(6, 386)
        Me.optCICPermDis1.Name = "optCICPermDis1"
        Me.optCICPermDis1.Size = New System.Drawing.Size(96, 16)
        Me.optCICPermDis1.TabIndex = 15
        '
        'optCICChildren1
        '
        Me.optCICChildren1.BackColor = System.Drawing.Color.Transparent
        Me.optCICChildren1.Location = New System.Drawing.Point(6, 364)
        Me.optCICChildren1.Name = "optCICChildren1"
        Me.optCICChildren1.Size = New System.Drawing.Size(96, 16)
        Me.optCICChildren1.TabIndex = 14
        '
        'optCICBuyBack1
        '
        Me.optCICBuyBack1.BackColor = System.Drawing.Color.Transparent
        Me.optCICBuyBack1.Location = New System.Drawing.Point(6, 342)
        Me.optCICBuyBack1.Name = "optCICBuyBack1"
        Me.optCICBuyBack1.Size = New System.Drawing.Size(96, 16)
        Me.optCICBuyBack1.TabIndex = 13
        '
        'optExtBenefits1
        '
        Me.optExtBenefits1.BackColor = System.Drawing.Color.Transparent
        Me.optExtBenefits1.Location = New System.Drawing.Point(6, 320)
        Me.optExtBenefits1.Name = "optExtBenefits1"
        Me.optExtBenefits1.Size = New System.Drawing.Size(96, 16)
        Me.optExtBenefits1.TabIndex = 12
        '
        'optLimitedBenefits1
        '
        Me.optLimitedBenefits1.BackColor = System.Drawing.Color.Transparent
        Me.optLimitedBenefits1.Location = New System.Drawing.Point(6, 298)
        Me.optLimitedBenefits1.Name = "optLimitedBenefits1"
        Me.optLimitedBenefits1.Size = New System.Drawing.Size(96, 16)
        Me.optLimitedBenefits1.TabIndex = 11
        '
        'optTerminalIllness1
        '
        Me.optTerminalIllness1.BackColor = System.Drawing.Color.Transparent
        Me.optTerminalIllness1.Location = New System.Drawing.Point(6, 276)
        Me.optTerminalIllness1.Name = "optTerminalIllness1"
        Me.optTerminalIllness1.Size = New System.Drawing.Size(96, 16)
        Me.optTerminalIllness1.TabIndex = 10
        '
        'optWaiver1
        '
        Me.optWaiver1.BackColor = System.Drawing.Color.Transparent
        Me.optWaiver1.Location = New System.Drawing.Point(6, 254)
        Me.optWaiver1.Name = "optWaiver1"
        Me.optWaiver1.Size = New System.Drawing.Size(96, 16)
        Me.optWaiver1.TabIndex = 9
        '
        'optPremiumIncrease1
        '
        Me.optPremiumIncrease1.BackColor = System.Drawing.Color.Transparent
        Me.optPremiumIncrease1.Enabled = False
        Me.optPremiumIncrease1.Location = New System.Drawing.Point(6, 223)
        Me.optPremiumIncrease1.Name = "optPremiumIncrease1"
        Me.optPremiumIncrease1.Size = New System.Drawing.Size(96, 16)
        Me.optPremiumIncrease1.TabIndex = 8
        Me.optPremiumIncrease1.Visible = False
        '
        'optGura1
        '
        Me.optGura1.BackColor = System.Drawing.Color.Transparent
        Me.optGura1.Location = New System.Drawing.Point(6, 192)
        Me.optGura1.Name = "optGura1"
        Me.optGura1.Size = New System.Drawing.Size(96, 16)
        Me.optGura1.TabIndex = 7
        '
        'cboIncrease1
        '
        Me.cboIncrease1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIncrease1.Enabled = False
        Me.cboIncrease1.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.cboIncrease1.Location = New System.Drawing.Point(6, 160)
        Me.cboIncrease1.Name = "cboIncrease1"
        Me.cboIncrease1.Size = New System.Drawing.Size(80, 21)
        Me.cboIncrease1.TabIndex = 6
        Me.cboIncrease1.Visible = False
        '
        'cboBasis1
        '
        Me.cboBasis1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBasis1.Items.AddRange(New Object() {"Level", "Decreasing", "Increasing"})
        Me.cboBasis1.Location = New System.Drawing.Point(6, 136)
        Me.cboBasis1.Name = "cboBasis1"
        Me.cboBasis1.Size = New System.Drawing.Size(120, 21)
        Me.cboBasis1.TabIndex = 5
        '
        'numTermTerm1
        '
        Me.numTermTerm1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermTerm1.Location = New System.Drawing.Point(6, 67)
        Me.numTermTerm1.MaxLength = 2
        Me.numTermTerm1.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTermTerm1.Name = "numTermTerm1"
        Me.numTermTerm1.Readonly = False
        Me.numTermTerm1.Size = New System.Drawing.Size(39, 20)
        Me.numTermTerm1.TabIndex = 2
        Me.numTermTerm1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermTerm1.Value = Nothing
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(89, 69)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 16)
        Me.Label24.TabIndex = 104
        Me.Label24.Text = "Years"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numTermCover1
        '
        Me.numTermCover1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermCover1.Location = New System.Drawing.Point(6, 43)
        Me.numTermCover1.MaxLength = 8
        Me.numTermCover1.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTermCover1.Name = "numTermCover1"
        Me.numTermCover1.Readonly = False
        Me.numTermCover1.Size = New System.Drawing.Size(112, 20)
        Me.numTermCover1.TabIndex = 1
        Me.numTermCover1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermCover1.Value = Nothing
        '
        'cboProtectWhat1
        '
        Me.cboProtectWhat1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProtectWhat1.Items.AddRange(New Object() {"Mortgage / Loans", "Family", "Spouse / Other"})
        Me.cboProtectWhat1.Location = New System.Drawing.Point(6, 19)
        Me.cboProtectWhat1.Name = "cboProtectWhat1"
        Me.cboProtectWhat1.Size = New System.Drawing.Size(112, 21)
        Me.cboProtectWhat1.TabIndex = 0
        '
        'lblCICLtmBen
        '
        Me.lblCICLtmBen.Location = New System.Drawing.Point(-8, 301)
        Me.lblCICLtmBen.Name = "lblCICLtmBen"
        Me.lblCICLtmBen.Size = New System.Drawing.Size(308, 16)
        Me.lblCICLtmBen.TabIndex = 125
        Me.lblCICLtmBen.Text = "Do you require Limited Benefits (core only definitions)?"
        Me.lblCICLtmBen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(-8, 323)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(308, 16)
        Me.Label26.TabIndex = 126
        Me.Label26.Text = "Do you require Extended Benefits (core plus definitions)?"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCICBuyBack
        '
        Me.lblCICBuyBack.Location = New System.Drawing.Point(-8, 345)
        Me.lblCICBuyBack.Name = "lblCICBuyBack"
        Me.lblCICBuyBack.Size = New System.Drawing.Size(308, 16)
        Me.lblCICBuyBack.TabIndex = 127
        Me.lblCICBuyBack.Text = "Do you require a buy back option?"
        Me.lblCICBuyBack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCICChildren
        '
        Me.lblCICChildren.Location = New System.Drawing.Point(-8, 367)
        Me.lblCICChildren.Name = "lblCICChildren"
        Me.lblCICChildren.Size = New System.Drawing.Size(308, 16)
        Me.lblCICChildren.TabIndex = 128
        Me.lblCICChildren.Text = "Are children CI benefits required?"
        Me.lblCICChildren.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(-8, 389)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(308, 16)
        Me.Label29.TabIndex = 129
        Me.Label29.Text = "Do you require Permanent total disability?"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbxApplicant2
        '
        Me.gbxApplicant2.Controls.Add(Me.ButtonQuote2)
        Me.gbxApplicant2.Controls.Add(Me.optMoreMaterialFacts2)
        Me.gbxApplicant2.Controls.Add(Me.optMoreHealth2)
        Me.gbxApplicant2.Controls.Add(Me.optMoreSmoking2)
        Me.gbxApplicant2.Controls.Add(Me.optCICPermDis2)
        Me.gbxApplicant2.Controls.Add(Me.optCICChildren2)
        Me.gbxApplicant2.Controls.Add(Me.optCICBuyBack2)
        Me.gbxApplicant2.Controls.Add(Me.optExtBenefits2)
        Me.gbxApplicant2.Controls.Add(Me.optLimitedBenefits2)
        Me.gbxApplicant2.Controls.Add(Me.optTerminalIllness2)
        Me.gbxApplicant2.Controls.Add(Me.optWaiver2)
        Me.gbxApplicant2.Controls.Add(Me.optPremiumIncrease2)
        Me.gbxApplicant2.Controls.Add(Me.optGura2)
        Me.gbxApplicant2.Controls.Add(Me.cboIncrease2)
        Me.gbxApplicant2.Controls.Add(Me.cboBasis2)
        Me.gbxApplicant2.Controls.Add(Me.numTermTerm2)
        Me.gbxApplicant2.Controls.Add(Me.Label4)
        Me.gbxApplicant2.Controls.Add(Me.numTermCover2)
        Me.gbxApplicant2.Controls.Add(Me.cboProtectWhat2)
        Me.gbxApplicant2.Enabled = False
        Me.gbxApplicant2.Location = New System.Drawing.Point(497, 3)
        Me.gbxApplicant2.Name = "gbxApplicant2"
        Me.gbxApplicant2.Size = New System.Drawing.Size(194, 458)
        Me.gbxApplicant2.TabIndex = 2
        Me.gbxApplicant2.TabStop = False
        Me.gbxApplicant2.Text = "Applicant 2"
        Me.gbxApplicant2.Visible = False
        '
        'ButtonQuote2
        '
        Me.ButtonQuote2.AutoSize = True
        Me.ButtonQuote2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonQuote2.Location = New System.Drawing.Point(6, 431)
        Me.ButtonQuote2.Name = "ButtonQuote2"
        Me.ButtonQuote2.Size = New System.Drawing.Size(46, 23)
        Me.ButtonQuote2.TabIndex = 17
        Me.ButtonQuote2.Text = "Quote"
        Me.ButtonQuote2.UseVisualStyleBackColor = True
        '
        'optMoreMaterialFacts2
        '
        Me.optMoreMaterialFacts2.BackColor = System.Drawing.Color.Transparent
        Me.optMoreMaterialFacts2.Location = New System.Drawing.Point(9, 407)
        Me.optMoreMaterialFacts2.Name = "optMoreMaterialFacts2"
        Me.optMoreMaterialFacts2.NotesDescription = "Material Facts"
        Me.optMoreMaterialFacts2.NotesRef = "CIMFNote2"
        Me.optMoreMaterialFacts2.SalesInfoUID = Nothing
        Me.optMoreMaterialFacts2.Size = New System.Drawing.Size(164, 16)
        Me.optMoreMaterialFacts2.TabIndex = 16
        '
        'optMoreHealth2
        '
        Me.optMoreHealth2.BackColor = System.Drawing.Color.Transparent
        Me.optMoreHealth2.Location = New System.Drawing.Point(9, 115)
        Me.optMoreHealth2.Name = "optMoreHealth2"
        Me.optMoreHealth2.NotesDescription = "Good Health"
        Me.optMoreHealth2.NotesRef = "HealthNote2"
        Me.optMoreHealth2.SalesInfoUID = Nothing
        Me.optMoreHealth2.ShowMoreOnNo = True
        Me.optMoreHealth2.Size = New System.Drawing.Size(164, 16)
        Me.optMoreHealth2.TabIndex = 4
        '
        'optMoreSmoking2
        '
        Me.optMoreSmoking2.BackColor = System.Drawing.Color.Transparent
        Me.optMoreSmoking2.Location = New System.Drawing.Point(9, 93)
        Me.optMoreSmoking2.Name = "optMoreSmoking2"
        Me.optMoreSmoking2.NotesDescription = "Smoking"
        Me.optMoreSmoking2.NotesRef = "SmkNote2"
        Me.optMoreSmoking2.SalesInfoUID = Nothing
        Me.optMoreSmoking2.Size = New System.Drawing.Size(164, 16)
        Me.optMoreSmoking2.TabIndex = 3
        '
        'optCICPermDis2
        '
        Me.optCICPermDis2.BackColor = System.Drawing.Color.Transparent
        Me.optCICPermDis2.Location = New System.Drawing.Point(9, 386)
        Me.optCICPermDis2.Name = "optCICPermDis2"
        Me.optCICPermDis2.Size = New System.Drawing.Size(96, 16)
        Me.optCICPermDis2.TabIndex = 15
        '
        'optCICChildren2
        '
        Me.optCICChildren2.BackColor = System.Drawing.Color.Transparent
        Me.optCICChildren2.Location = New System.Drawing.Point(9, 364)
        Me.optCICChildren2.Name = "optCICChildren2"
        Me.optCICChildren2.Size = New System.Drawing.Size(96, 16)
        Me.optCICChildren2.TabIndex = 14
        '
        'optCICBuyBack2
        '
        Me.optCICBuyBack2.BackColor = System.Drawing.Color.Transparent
        Me.optCICBuyBack2.Location = New System.Drawing.Point(9, 342)
        Me.optCICBuyBack2.Name = "optCICBuyBack2"
        Me.optCICBuyBack2.Size = New System.Drawing.Size(96, 16)
        Me.optCICBuyBack2.TabIndex = 13
        '
        'optExtBenefits2
        '
        Me.optExtBenefits2.BackColor = System.Drawing.Color.Transparent
        Me.optExtBenefits2.Location = New System.Drawing.Point(9, 320)
        Me.optExtBenefits2.Name = "optExtBenefits2"
        Me.optExtBenefits2.Size = New System.Drawing.Size(96, 16)
        Me.optExtBenefits2.TabIndex = 12
        '
        'optLimitedBenefits2
        '
        Me.optLimitedBenefits2.BackColor = System.Drawing.Color.Transparent
        Me.optLimitedBenefits2.Location = New System.Drawing.Point(9, 298)
        Me.optLimitedBenefits2.Name = "optLimitedBenefits2"
        Me.optLimitedBenefits2.Size = New System.Drawing.Size(96, 16)
        Me.optLimitedBenefits2.TabIndex = 11
        '
        'optTerminalIllness2
        '
        Me.optTerminalIllness2.BackColor = System.Drawing.Color.Transparent
        Me.optTerminalIllness2.Location = New System.Drawing.Point(9, 276)
        Me.optTerminalIllness2.Name = "optTerminalIllness2"
        Me.optTerminalIllness2.Size = New System.Drawing.Size(96, 16)
        Me.optTerminalIllness2.TabIndex = 10
        '
        'optWaiver2
        '
        Me.optWaiver2.BackColor = System.Drawing.Color.Transparent
        Me.optWaiver2.Location = New System.Drawing.Point(9, 254)
        Me.optWaiver2.Name = "optWaiver2"
        Me.optWaiver2.Size = New System.Drawing.Size(96, 16)
        Me.optWaiver2.TabIndex = 9
        '
        'optPremiumIncrease2
        '
        Me.optPremiumIncrease2.BackColor = System.Drawing.Color.Transparent
        Me.optPremiumIncrease2.Enabled = False
        Me.optPremiumIncrease2.Location = New System.Drawing.Point(9, 223)
        Me.optPremiumIncrease2.Name = "optPremiumIncrease2"
        Me.optPremiumIncrease2.Size = New System.Drawing.Size(96, 16)
        Me.optPremiumIncrease2.TabIndex = 8
        Me.optPremiumIncrease2.Visible = False
        '
        'optGura2
        '
        Me.optGura2.BackColor = System.Drawing.Color.Transparent
        Me.optGura2.Location = New System.Drawing.Point(9, 192)
        Me.optGura2.Name = "optGura2"
        Me.optGura2.Size = New System.Drawing.Size(96, 16)
        Me.optGura2.TabIndex = 7
        '
        'cboIncrease2
        '
        Me.cboIncrease2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIncrease2.Enabled = False
        Me.cboIncrease2.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.cboIncrease2.Location = New System.Drawing.Point(9, 160)
        Me.cboIncrease2.Name = "cboIncrease2"
        Me.cboIncrease2.Size = New System.Drawing.Size(80, 21)
        Me.cboIncrease2.TabIndex = 6
        Me.cboIncrease2.Visible = False
        '
        'cboBasis2
        '
        Me.cboBasis2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBasis2.Items.AddRange(New Object() {"Level", "Decreasing", "Increasing"})
        Me.cboBasis2.Location = New System.Drawing.Point(9, 136)
        Me.cboBasis2.Name = "cboBasis2"
        Me.cboBasis2.Size = New System.Drawing.Size(120, 21)
        Me.cboBasis2.TabIndex = 5
        '
        'numTermTerm2
        '
        Me.numTermTerm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermTerm2.Location = New System.Drawing.Point(9, 67)
        Me.numTermTerm2.MaxLength = 2
        Me.numTermTerm2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTermTerm2.Name = "numTermTerm2"
        Me.numTermTerm2.Readonly = False
        Me.numTermTerm2.Size = New System.Drawing.Size(39, 20)
        Me.numTermTerm2.TabIndex = 2
        Me.numTermTerm2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermTerm2.Value = Nothing
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(89, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "Years"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numTermCover2
        '
        Me.numTermCover2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermCover2.Location = New System.Drawing.Point(9, 43)
        Me.numTermCover2.MaxLength = 8
        Me.numTermCover2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTermCover2.Name = "numTermCover2"
        Me.numTermCover2.Readonly = False
        Me.numTermCover2.Size = New System.Drawing.Size(112, 20)
        Me.numTermCover2.TabIndex = 1
        Me.numTermCover2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermCover2.Value = Nothing
        '
        'cboProtectWhat2
        '
        Me.cboProtectWhat2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProtectWhat2.Items.AddRange(New Object() {"Mortgage / Loans", "Family", "Spouse / Other"})
        Me.cboProtectWhat2.Location = New System.Drawing.Point(9, 19)
        Me.cboProtectWhat2.Name = "cboProtectWhat2"
        Me.cboProtectWhat2.Size = New System.Drawing.Size(112, 21)
        Me.cboProtectWhat2.TabIndex = 0
        '
        'LabelExistCI
        '
        Me.LabelExistCI.Location = New System.Drawing.Point(-9, 465)
        Me.LabelExistCI.Name = "LabelExistCI"
        Me.LabelExistCI.Size = New System.Drawing.Size(309, 16)
        Me.LabelExistCI.TabIndex = 131
        Me.LabelExistCI.Text = "Do you have any existing Critical Illness policies?"
        Me.LabelExistCI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optExistCI
        '
        Me.optExistCI.BackColor = System.Drawing.Color.Transparent
        Me.optExistCI.HideDontKnowOption = False
        Me.optExistCI.Location = New System.Drawing.Point(306, 465)
        Me.optExistCI.Name = "optExistCI"
        Me.optExistCI.Size = New System.Drawing.Size(195, 16)
        Me.optExistCI.TabIndex = 3
        '
        'CriticalIllness
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelExistCI)
        Me.Controls.Add(Me.optExistCI)
        Me.Controls.Add(Me.gbxApplicant2)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.lblCICChildren)
        Me.Controls.Add(Me.lblCICBuyBack)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.lblCICLtmBen)
        Me.Controls.Add(Me.gbxApplicant1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblIncrease)
        Me.Controls.Add(Me.lblPremiumIncrease)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboProtectFor)
        Me.Controls.Add(Me.lblProtectFor)
        Me.Name = "CriticalIllness"
        Me.Size = New System.Drawing.Size(718, 491)
        Me.gbxApplicant1.ResumeLayout(False)
        Me.gbxApplicant1.PerformLayout()
        Me.gbxApplicant2.ResumeLayout(False)
        Me.gbxApplicant2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboProtectFor As System.Windows.Forms.ComboBox
    Friend WithEvents lblProtectFor As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblIncrease As System.Windows.Forms.Label
    Friend WithEvents lblPremiumIncrease As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbxApplicant1 As System.Windows.Forms.GroupBox
    Friend WithEvents optTerminalIllness1 As crm.OptionYesNo
    Friend WithEvents optWaiver1 As crm.OptionYesNo
    Friend WithEvents optPremiumIncrease1 As crm.OptionYesNo
    Friend WithEvents optGura1 As crm.OptionYesNo
    Friend WithEvents cboIncrease1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBasis1 As System.Windows.Forms.ComboBox
    Friend WithEvents numTermTerm1 As crm.NumberBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents numTermCover1 As crm.NumberBox
    Friend WithEvents cboProtectWhat1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblCICLtmBen As System.Windows.Forms.Label
    Friend WithEvents optMoreMaterialFacts1 As crm.OptMore
    Friend WithEvents optMoreHealth1 As crm.OptMore
    Friend WithEvents optMoreSmoking1 As crm.OptMore
    Friend WithEvents optCICPermDis1 As crm.OptionYesNo
    Friend WithEvents optCICChildren1 As crm.OptionYesNo
    Friend WithEvents optCICBuyBack1 As crm.OptionYesNo
    Friend WithEvents optExtBenefits1 As crm.OptionYesNo
    Friend WithEvents optLimitedBenefits1 As crm.OptionYesNo
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblCICBuyBack As System.Windows.Forms.Label
    Friend WithEvents lblCICChildren As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents gbxApplicant2 As System.Windows.Forms.GroupBox
    Friend WithEvents optMoreMaterialFacts2 As crm.OptMore
    Friend WithEvents optMoreHealth2 As crm.OptMore
    Friend WithEvents optMoreSmoking2 As crm.OptMore
    Friend WithEvents optCICPermDis2 As crm.OptionYesNo
    Friend WithEvents optCICChildren2 As crm.OptionYesNo
    Friend WithEvents optCICBuyBack2 As crm.OptionYesNo
    Friend WithEvents optExtBenefits2 As crm.OptionYesNo
    Friend WithEvents optLimitedBenefits2 As crm.OptionYesNo
    Friend WithEvents optTerminalIllness2 As crm.OptionYesNo
    Friend WithEvents optWaiver2 As crm.OptionYesNo
    Friend WithEvents optPremiumIncrease2 As crm.OptionYesNo
    Friend WithEvents optGura2 As crm.OptionYesNo
    Friend WithEvents cboIncrease2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBasis2 As System.Windows.Forms.ComboBox
    Friend WithEvents numTermTerm2 As crm.NumberBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numTermCover2 As crm.NumberBox
    Friend WithEvents cboProtectWhat2 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonQuote1 As System.Windows.Forms.Button
    Friend WithEvents ButtonQuote2 As System.Windows.Forms.Button
    Friend WithEvents LabelExistCI As System.Windows.Forms.Label
    Friend WithEvents optExistCI As crm.OptionYesNoDontKnow

End Class
End Namespace
