Namespace Insurance
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LifeTerm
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
        Me.Label21 = New System.Windows.Forms.Label
        Me.LabelWaiver = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.gbxApplicant1 = New System.Windows.Forms.GroupBox
        Me.txtCICover1 = New crm.NumberBox
        Me.BInsuranceQuote1 = New System.Windows.Forms.Button
        Me.optMoreMaterialFacts1 = New crm.OptMore
        Me.optLifeTrust1 = New crm.OptionYesNo
        Me.CombineCIOptionYesNo1 = New crm.OptionYesNo
        Me.optTerminalIllness1 = New crm.OptionYesNo
        Me.optWaiver1 = New crm.OptionYesNo
        Me.optPremiumIncrease1 = New crm.OptionYesNo
        Me.optGura1 = New crm.OptionYesNo
        Me.cboIncrease1 = New System.Windows.Forms.ComboBox
        Me.cboBasis1 = New System.Windows.Forms.ComboBox
        Me.optMoreHealth1 = New crm.OptMore
        Me.optMoreSmoking1 = New crm.OptMore
        Me.numTermTerm1 = New crm.NumberBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.numTermCover1 = New crm.NumberBox
        Me.cboLifeDeath1 = New System.Windows.Forms.ComboBox
        Me.cboProtectWhat1 = New System.Windows.Forms.ComboBox
        Me.CoverType1 = New crm.FactFindNew.Insurance.Sesame.CoverType
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblIncrease = New System.Windows.Forms.Label
        Me.lblPremiumIncrease = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbxApplicant2 = New System.Windows.Forms.GroupBox
        Me.txtCICover2 = New crm.NumberBox
        Me.BInsuranceQuote2 = New System.Windows.Forms.Button
        Me.CoverType2 = New crm.FactFindNew.Insurance.Sesame.CoverType
        Me.optMoreMaterialFacts2 = New crm.OptMore
        Me.CombineCIOptionYesNo2 = New crm.OptionYesNo
        Me.optLifeTrust2 = New crm.OptionYesNo
        Me.optTerminalIllness2 = New crm.OptionYesNo
        Me.optWaiver2 = New crm.OptionYesNo
        Me.optPremiumIncrease2 = New crm.OptionYesNo
        Me.optGura2 = New crm.OptionYesNo
        Me.cboIncrease2 = New System.Windows.Forms.ComboBox
        Me.cboBasis2 = New System.Windows.Forms.ComboBox
        Me.optMoreHealth2 = New crm.OptMore
        Me.optMoreSmoking2 = New crm.OptMore
        Me.numTermTerm2 = New crm.NumberBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.numTermCover2 = New crm.NumberBox
        Me.cboLifeDeath2 = New System.Windows.Forms.ComboBox
        Me.cboProtectWhat2 = New System.Windows.Forms.ComboBox
        Me.optExistLife = New crm.OptionYesNoDontKnow
        Me.LabelExistLife = New System.Windows.Forms.Label
        Me.lblCriticalIllnessCover = New System.Windows.Forms.Label
        Me.CombineCILabel = New System.Windows.Forms.Label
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
        Me.lblProtectFor.TabIndex = 49
        Me.lblProtectFor.Text = "Who is the protection for?"
        Me.lblProtectFor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(15, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(309, 16)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "What is the cover required to protect? "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(15, 340)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(309, 16)
        Me.Label21.TabIndex = 88
        Me.Label21.Text = "Do you require Terminal Illness Benefit?"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelWaiver
        '
        Me.LabelWaiver.Location = New System.Drawing.Point(15, 319)
        Me.LabelWaiver.Name = "LabelWaiver"
        Me.LabelWaiver.Size = New System.Drawing.Size(309, 16)
        Me.LabelWaiver.TabIndex = 87
        Me.LabelWaiver.Text = "Do you require Waiver of Premium?"
        Me.LabelWaiver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(15, 254)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(309, 32)
        Me.Label18.TabIndex = 86
        Me.Label18.Text = "Do you want the certainty of knowing the cost of cover does not change throughout" & _
            " the term? (Guaranteed Premiums)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(15, 121)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(309, 16)
        Me.Label23.TabIndex = 89
        Me.Label23.Text = "Over what period is cover required? "
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(15, 193)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(309, 16)
        Me.Label11.TabIndex = 85
        Me.Label11.Text = "What basis of cover?"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(15, 71)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(309, 16)
        Me.Label14.TabIndex = 84
        Me.Label14.Text = "What level of cover would be required £"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(15, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(309, 16)
        Me.Label17.TabIndex = 92
        Me.Label17.Text = "Protection required for?"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(-22, 376)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(346, 22)
        Me.Label8.TabIndex = 95
        Me.Label8.Text = "Do you require the contract to be assigned or written under trust?"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbxApplicant1
        '
        Me.gbxApplicant1.Controls.Add(Me.txtCICover1)
        Me.gbxApplicant1.Controls.Add(Me.BInsuranceQuote1)
        Me.gbxApplicant1.Controls.Add(Me.optMoreMaterialFacts1)
        Me.gbxApplicant1.Controls.Add(Me.optLifeTrust1)
        Me.gbxApplicant1.Controls.Add(Me.CombineCIOptionYesNo1)
        Me.gbxApplicant1.Controls.Add(Me.optTerminalIllness1)
        Me.gbxApplicant1.Controls.Add(Me.optWaiver1)
        Me.gbxApplicant1.Controls.Add(Me.optPremiumIncrease1)
        Me.gbxApplicant1.Controls.Add(Me.optGura1)
        Me.gbxApplicant1.Controls.Add(Me.cboIncrease1)
        Me.gbxApplicant1.Controls.Add(Me.cboBasis1)
        Me.gbxApplicant1.Controls.Add(Me.optMoreHealth1)
        Me.gbxApplicant1.Controls.Add(Me.optMoreSmoking1)
        Me.gbxApplicant1.Controls.Add(Me.numTermTerm1)
        Me.gbxApplicant1.Controls.Add(Me.Label24)
        Me.gbxApplicant1.Controls.Add(Me.numTermCover1)
        Me.gbxApplicant1.Controls.Add(Me.cboLifeDeath1)
        Me.gbxApplicant1.Controls.Add(Me.cboProtectWhat1)
        Me.gbxApplicant1.Controls.Add(Me.CoverType1)
        Me.gbxApplicant1.Location = New System.Drawing.Point(330, 4)
        Me.gbxApplicant1.Name = "gbxApplicant1"
        Me.gbxApplicant1.Size = New System.Drawing.Size(198, 445)
        Me.gbxApplicant1.TabIndex = 1
        Me.gbxApplicant1.TabStop = False
        Me.gbxApplicant1.Text = "Applicant 1"
        '
        'txtCICover1
        '
        Me.txtCICover1.Enabled = False
        Me.txtCICover1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCICover1.Location = New System.Drawing.Point(9, 91)
        Me.txtCICover1.MaxLength = 8
        Me.txtCICover1.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCICover1.Name = "txtCICover1"
        Me.txtCICover1.Readonly = False
        Me.txtCICover1.Size = New System.Drawing.Size(112, 20)
        Me.txtCICover1.TabIndex = 3
        Me.txtCICover1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCICover1.Value = Nothing
        Me.txtCICover1.Visible = False
        '
        'BInsuranceQuote1
        '
        Me.BInsuranceQuote1.Location = New System.Drawing.Point(7, 421)
        Me.BInsuranceQuote1.Name = "BInsuranceQuote1"
        Me.BInsuranceQuote1.Size = New System.Drawing.Size(58, 23)
        Me.BInsuranceQuote1.TabIndex = 17
        Me.BInsuranceQuote1.Text = "Quote"
        Me.BInsuranceQuote1.UseVisualStyleBackColor = True
        '
        'optMoreMaterialFacts1
        '
        Me.optMoreMaterialFacts1.BackColor = System.Drawing.Color.Transparent
        Me.optMoreMaterialFacts1.Location = New System.Drawing.Point(9, 400)
        Me.optMoreMaterialFacts1.Name = "optMoreMaterialFacts1"
        Me.optMoreMaterialFacts1.NotesDescription = "Material Facts"
        Me.optMoreMaterialFacts1.NotesRef = "LifeMFNote1"
        Me.optMoreMaterialFacts1.SalesInfoUID = Nothing
        Me.optMoreMaterialFacts1.Size = New System.Drawing.Size(164, 16)
        Me.optMoreMaterialFacts1.TabIndex = 16
        '
        'optLifeTrust1
        '
        Me.optLifeTrust1.BackColor = System.Drawing.Color.Transparent
        Me.optLifeTrust1.Location = New System.Drawing.Point(9, 378)
        Me.optLifeTrust1.Name = "optLifeTrust1"
        Me.optLifeTrust1.Size = New System.Drawing.Size(96, 16)
        Me.optLifeTrust1.TabIndex = 15
        '
        'CombineCIOptionYesNo1
        '
        Me.CombineCIOptionYesNo1.BackColor = System.Drawing.Color.Transparent
        Me.CombineCIOptionYesNo1.Location = New System.Drawing.Point(9, 357)
        Me.CombineCIOptionYesNo1.Name = "CombineCIOptionYesNo1"
        Me.CombineCIOptionYesNo1.Size = New System.Drawing.Size(96, 16)
        Me.CombineCIOptionYesNo1.TabIndex = 14
        '
        'optTerminalIllness1
        '
        Me.optTerminalIllness1.BackColor = System.Drawing.Color.Transparent
        Me.optTerminalIllness1.Location = New System.Drawing.Point(9, 337)
        Me.optTerminalIllness1.Name = "optTerminalIllness1"
        Me.optTerminalIllness1.Size = New System.Drawing.Size(96, 16)
        Me.optTerminalIllness1.TabIndex = 13
        '
        'optWaiver1
        '
        Me.optWaiver1.BackColor = System.Drawing.Color.Transparent
        Me.optWaiver1.Location = New System.Drawing.Point(9, 315)
        Me.optWaiver1.Name = "optWaiver1"
        Me.optWaiver1.Size = New System.Drawing.Size(96, 16)
        Me.optWaiver1.TabIndex = 12
        '
        'optPremiumIncrease1
        '
        Me.optPremiumIncrease1.BackColor = System.Drawing.Color.Transparent
        Me.optPremiumIncrease1.Enabled = False
        Me.optPremiumIncrease1.Location = New System.Drawing.Point(9, 287)
        Me.optPremiumIncrease1.Name = "optPremiumIncrease1"
        Me.optPremiumIncrease1.Size = New System.Drawing.Size(96, 16)
        Me.optPremiumIncrease1.TabIndex = 11
        Me.optPremiumIncrease1.Visible = False
        '
        'optGura1
        '
        Me.optGura1.BackColor = System.Drawing.Color.Transparent
        Me.optGura1.Location = New System.Drawing.Point(9, 251)
        Me.optGura1.Name = "optGura1"
        Me.optGura1.Size = New System.Drawing.Size(96, 16)
        Me.optGura1.TabIndex = 10
        '
        'cboIncrease1
        '
        Me.cboIncrease1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIncrease1.Enabled = False
        Me.cboIncrease1.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.cboIncrease1.Location = New System.Drawing.Point(9, 211)
        Me.cboIncrease1.Name = "cboIncrease1"
        Me.cboIncrease1.Size = New System.Drawing.Size(80, 21)
        Me.cboIncrease1.TabIndex = 9
        Me.cboIncrease1.Visible = False
        '
        'cboBasis1
        '
        Me.cboBasis1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBasis1.Items.AddRange(New Object() {"Level", "Decreasing", "Increasing"})
        Me.cboBasis1.Location = New System.Drawing.Point(9, 187)
        Me.cboBasis1.Name = "cboBasis1"
        Me.cboBasis1.Size = New System.Drawing.Size(120, 21)
        Me.cboBasis1.TabIndex = 8
        '
        'optMoreHealth1
        '
        Me.optMoreHealth1.BackColor = System.Drawing.Color.Transparent
        Me.optMoreHealth1.Location = New System.Drawing.Point(9, 163)
        Me.optMoreHealth1.Name = "optMoreHealth1"
        Me.optMoreHealth1.NotesDescription = "Good Health"
        Me.optMoreHealth1.NotesRef = "HealthNote1"
        Me.optMoreHealth1.SalesInfoUID = Nothing
        Me.optMoreHealth1.ShowMoreOnNo = True
        Me.optMoreHealth1.Size = New System.Drawing.Size(164, 16)
        Me.optMoreHealth1.TabIndex = 7
        '
        'optMoreSmoking1
        '
        Me.optMoreSmoking1.BackColor = System.Drawing.Color.Transparent
        Me.optMoreSmoking1.Location = New System.Drawing.Point(9, 139)
        Me.optMoreSmoking1.Name = "optMoreSmoking1"
        Me.optMoreSmoking1.NotesDescription = "Smoking"
        Me.optMoreSmoking1.NotesRef = "SmkNote1"
        Me.optMoreSmoking1.SalesInfoUID = Nothing
        Me.optMoreSmoking1.Size = New System.Drawing.Size(164, 16)
        Me.optMoreSmoking1.TabIndex = 6
        '
        'numTermTerm1
        '
        Me.numTermTerm1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermTerm1.Location = New System.Drawing.Point(9, 115)
        Me.numTermTerm1.MaxLength = 2
        Me.numTermTerm1.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTermTerm1.Name = "numTermTerm1"
        Me.numTermTerm1.Readonly = False
        Me.numTermTerm1.Size = New System.Drawing.Size(56, 20)
        Me.numTermTerm1.TabIndex = 5
        Me.numTermTerm1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermTerm1.Value = Nothing
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(89, 115)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 16)
        Me.Label24.TabIndex = 99
        Me.Label24.Text = "Years"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numTermCover1
        '
        Me.numTermCover1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermCover1.Location = New System.Drawing.Point(9, 67)
        Me.numTermCover1.MaxLength = 8
        Me.numTermCover1.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTermCover1.Name = "numTermCover1"
        Me.numTermCover1.Readonly = False
        Me.numTermCover1.Size = New System.Drawing.Size(112, 20)
        Me.numTermCover1.TabIndex = 2
        Me.numTermCover1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermCover1.Value = Nothing
        '
        'cboLifeDeath1
        '
        Me.cboLifeDeath1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLifeDeath1.Items.AddRange(New Object() {"First Death", "Last Death"})
        Me.cboLifeDeath1.Location = New System.Drawing.Point(9, 43)
        Me.cboLifeDeath1.Name = "cboLifeDeath1"
        Me.cboLifeDeath1.Size = New System.Drawing.Size(112, 21)
        Me.cboLifeDeath1.TabIndex = 1
        '
        'cboProtectWhat1
        '
        Me.cboProtectWhat1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProtectWhat1.Items.AddRange(New Object() {"Mortgage / Loans", "Family", "Spouse / Other"})
        Me.cboProtectWhat1.Location = New System.Drawing.Point(9, 19)
        Me.cboProtectWhat1.Name = "cboProtectWhat1"
        Me.cboProtectWhat1.Size = New System.Drawing.Size(112, 21)
        Me.cboProtectWhat1.TabIndex = 0
        '
        'CoverType1
        '
        Me.CoverType1.Location = New System.Drawing.Point(9, 91)
        Me.CoverType1.Name = "CoverType1"
        Me.CoverType1.Size = New System.Drawing.Size(172, 17)
        Me.CoverType1.TabIndex = 4
        Me.CoverType1.Value = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 142)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(309, 16)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "Have you smoked in the last 12 months?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 166)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(309, 16)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "Are you in good health?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIncrease
        '
        Me.lblIncrease.Enabled = False
        Me.lblIncrease.Location = New System.Drawing.Point(15, 214)
        Me.lblIncrease.Name = "lblIncrease"
        Me.lblIncrease.Size = New System.Drawing.Size(309, 32)
        Me.lblIncrease.TabIndex = 104
        Me.lblIncrease.Text = "If cover required is Increasing by how much?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If % by how" & _
            " much?"
        Me.lblIncrease.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIncrease.Visible = False
        '
        'lblPremiumIncrease
        '
        Me.lblPremiumIncrease.Enabled = False
        Me.lblPremiumIncrease.Location = New System.Drawing.Point(15, 290)
        Me.lblPremiumIncrease.Name = "lblPremiumIncrease"
        Me.lblPremiumIncrease.Size = New System.Drawing.Size(309, 30)
        Me.lblPremiumIncrease.TabIndex = 105
        Me.lblPremiumIncrease.Text = "If NO to certainty of premium do you understand that premiums may increase when t" & _
            "hey are reviewed? "
        Me.lblPremiumIncrease.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPremiumIncrease.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 403)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(309, 29)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Are there any material facts that should be disclosed relating to any medical con" & _
            "ditions, claims history etc? "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbxApplicant2
        '
        Me.gbxApplicant2.Controls.Add(Me.txtCICover2)
        Me.gbxApplicant2.Controls.Add(Me.BInsuranceQuote2)
        Me.gbxApplicant2.Controls.Add(Me.CoverType2)
        Me.gbxApplicant2.Controls.Add(Me.optMoreMaterialFacts2)
        Me.gbxApplicant2.Controls.Add(Me.CombineCIOptionYesNo2)
        Me.gbxApplicant2.Controls.Add(Me.optLifeTrust2)
        Me.gbxApplicant2.Controls.Add(Me.optTerminalIllness2)
        Me.gbxApplicant2.Controls.Add(Me.optWaiver2)
        Me.gbxApplicant2.Controls.Add(Me.optPremiumIncrease2)
        Me.gbxApplicant2.Controls.Add(Me.optGura2)
        Me.gbxApplicant2.Controls.Add(Me.cboIncrease2)
        Me.gbxApplicant2.Controls.Add(Me.cboBasis2)
        Me.gbxApplicant2.Controls.Add(Me.optMoreHealth2)
        Me.gbxApplicant2.Controls.Add(Me.optMoreSmoking2)
        Me.gbxApplicant2.Controls.Add(Me.numTermTerm2)
        Me.gbxApplicant2.Controls.Add(Me.Label4)
        Me.gbxApplicant2.Controls.Add(Me.numTermCover2)
        Me.gbxApplicant2.Controls.Add(Me.cboLifeDeath2)
        Me.gbxApplicant2.Controls.Add(Me.cboProtectWhat2)
        Me.gbxApplicant2.Enabled = False
        Me.gbxApplicant2.Location = New System.Drawing.Point(533, 3)
        Me.gbxApplicant2.Name = "gbxApplicant2"
        Me.gbxApplicant2.Size = New System.Drawing.Size(198, 445)
        Me.gbxApplicant2.TabIndex = 2
        Me.gbxApplicant2.TabStop = False
        Me.gbxApplicant2.Text = "Applicant 2"
        Me.gbxApplicant2.Visible = False
        '
        'txtCICover2
        '
        Me.txtCICover2.Enabled = False
        Me.txtCICover2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCICover2.Location = New System.Drawing.Point(9, 91)
        Me.txtCICover2.MaxLength = 8
        Me.txtCICover2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCICover2.Name = "txtCICover2"
        Me.txtCICover2.Readonly = False
        Me.txtCICover2.Size = New System.Drawing.Size(112, 20)
        Me.txtCICover2.TabIndex = 3
        Me.txtCICover2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCICover2.Value = Nothing
        Me.txtCICover2.Visible = False
        '
        'BInsuranceQuote2
        '
        Me.BInsuranceQuote2.Location = New System.Drawing.Point(6, 421)
        Me.BInsuranceQuote2.Name = "BInsuranceQuote2"
        Me.BInsuranceQuote2.Size = New System.Drawing.Size(58, 23)
        Me.BInsuranceQuote2.TabIndex = 17
        Me.BInsuranceQuote2.Text = "Quote"
        Me.BInsuranceQuote2.UseVisualStyleBackColor = True
        '
        'CoverType2
        '
        Me.CoverType2.Location = New System.Drawing.Point(9, 91)
        Me.CoverType2.Name = "CoverType2"
        Me.CoverType2.Size = New System.Drawing.Size(172, 17)
        Me.CoverType2.TabIndex = 4
        Me.CoverType2.Value = ""
        '
        'optMoreMaterialFacts2
        '
        Me.optMoreMaterialFacts2.BackColor = System.Drawing.Color.Transparent
        Me.optMoreMaterialFacts2.Location = New System.Drawing.Point(9, 400)
        Me.optMoreMaterialFacts2.Name = "optMoreMaterialFacts2"
        Me.optMoreMaterialFacts2.NotesDescription = "Material Facts"
        Me.optMoreMaterialFacts2.NotesRef = "LifeMFNote2"
        Me.optMoreMaterialFacts2.SalesInfoUID = Nothing
        Me.optMoreMaterialFacts2.Size = New System.Drawing.Size(164, 16)
        Me.optMoreMaterialFacts2.TabIndex = 16
        '
        'CombineCIOptionYesNo2
        '
        Me.CombineCIOptionYesNo2.BackColor = System.Drawing.Color.Transparent
        Me.CombineCIOptionYesNo2.Location = New System.Drawing.Point(9, 358)
        Me.CombineCIOptionYesNo2.Name = "CombineCIOptionYesNo2"
        Me.CombineCIOptionYesNo2.Size = New System.Drawing.Size(96, 16)
        Me.CombineCIOptionYesNo2.TabIndex = 14
        '
        'optLifeTrust2
        '
        Me.optLifeTrust2.BackColor = System.Drawing.Color.Transparent
        Me.optLifeTrust2.Location = New System.Drawing.Point(9, 378)
        Me.optLifeTrust2.Name = "optLifeTrust2"
        Me.optLifeTrust2.Size = New System.Drawing.Size(96, 16)
        Me.optLifeTrust2.TabIndex = 15
        '
        'optTerminalIllness2
        '
        Me.optTerminalIllness2.BackColor = System.Drawing.Color.Transparent
        Me.optTerminalIllness2.Location = New System.Drawing.Point(9, 337)
        Me.optTerminalIllness2.Name = "optTerminalIllness2"
        Me.optTerminalIllness2.Size = New System.Drawing.Size(96, 16)
        Me.optTerminalIllness2.TabIndex = 13
        '
        'optWaiver2
        '
        Me.optWaiver2.BackColor = System.Drawing.Color.Transparent
        Me.optWaiver2.Location = New System.Drawing.Point(9, 315)
        Me.optWaiver2.Name = "optWaiver2"
        Me.optWaiver2.Size = New System.Drawing.Size(96, 16)
        Me.optWaiver2.TabIndex = 12
        '
        'optPremiumIncrease2
        '
        Me.optPremiumIncrease2.BackColor = System.Drawing.Color.Transparent
        Me.optPremiumIncrease2.Enabled = False
        Me.optPremiumIncrease2.Location = New System.Drawing.Point(9, 287)
        Me.optPremiumIncrease2.Name = "optPremiumIncrease2"
        Me.optPremiumIncrease2.Size = New System.Drawing.Size(96, 16)
        Me.optPremiumIncrease2.TabIndex = 11
        Me.optPremiumIncrease2.Visible = False
        '
        'optGura2
        '
        Me.optGura2.BackColor = System.Drawing.Color.Transparent
        Me.optGura2.Location = New System.Drawing.Point(9, 251)
        Me.optGura2.Name = "optGura2"
        Me.optGura2.Size = New System.Drawing.Size(96, 16)
        Me.optGura2.TabIndex = 10
        '
        'cboIncrease2
        '
        Me.cboIncrease2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIncrease2.Enabled = False
        Me.cboIncrease2.Items.AddRange(New Object() {"RPI", "AEI", "1%", "2%", "3%", "4%", "5%", "6%", "7%", "8%", "9%"})
        Me.cboIncrease2.Location = New System.Drawing.Point(9, 211)
        Me.cboIncrease2.Name = "cboIncrease2"
        Me.cboIncrease2.Size = New System.Drawing.Size(80, 21)
        Me.cboIncrease2.TabIndex = 9
        Me.cboIncrease2.Visible = False
        '
        'cboBasis2
        '
        Me.cboBasis2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBasis2.Items.AddRange(New Object() {"Level", "Decreasing", "Increasing"})
        Me.cboBasis2.Location = New System.Drawing.Point(9, 187)
        Me.cboBasis2.Name = "cboBasis2"
        Me.cboBasis2.Size = New System.Drawing.Size(120, 21)
        Me.cboBasis2.TabIndex = 8
        '
        'optMoreHealth2
        '
        Me.optMoreHealth2.BackColor = System.Drawing.Color.Transparent
        Me.optMoreHealth2.Location = New System.Drawing.Point(9, 163)
        Me.optMoreHealth2.Name = "optMoreHealth2"
        Me.optMoreHealth2.NotesDescription = "Good Health"
        Me.optMoreHealth2.NotesRef = "HealthNote2"
        Me.optMoreHealth2.SalesInfoUID = Nothing
        Me.optMoreHealth2.ShowMoreOnNo = True
        Me.optMoreHealth2.Size = New System.Drawing.Size(164, 16)
        Me.optMoreHealth2.TabIndex = 7
        '
        'optMoreSmoking2
        '
        Me.optMoreSmoking2.BackColor = System.Drawing.Color.Transparent
        Me.optMoreSmoking2.Location = New System.Drawing.Point(9, 139)
        Me.optMoreSmoking2.Name = "optMoreSmoking2"
        Me.optMoreSmoking2.NotesDescription = "Smoking"
        Me.optMoreSmoking2.NotesRef = "SmkNote2"
        Me.optMoreSmoking2.SalesInfoUID = Nothing
        Me.optMoreSmoking2.Size = New System.Drawing.Size(164, 16)
        Me.optMoreSmoking2.TabIndex = 6
        '
        'numTermTerm2
        '
        Me.numTermTerm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermTerm2.Location = New System.Drawing.Point(9, 115)
        Me.numTermTerm2.MaxLength = 2
        Me.numTermTerm2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTermTerm2.Name = "numTermTerm2"
        Me.numTermTerm2.Readonly = False
        Me.numTermTerm2.Size = New System.Drawing.Size(56, 20)
        Me.numTermTerm2.TabIndex = 5
        Me.numTermTerm2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermTerm2.Value = Nothing
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(89, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "Years"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numTermCover2
        '
        Me.numTermCover2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numTermCover2.Location = New System.Drawing.Point(9, 67)
        Me.numTermCover2.MaxLength = 8
        Me.numTermCover2.MaxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTermCover2.Name = "numTermCover2"
        Me.numTermCover2.Readonly = False
        Me.numTermCover2.Size = New System.Drawing.Size(112, 20)
        Me.numTermCover2.TabIndex = 2
        Me.numTermCover2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTermCover2.Value = Nothing
        '
        'cboLifeDeath2
        '
        Me.cboLifeDeath2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLifeDeath2.Items.AddRange(New Object() {"First Death", "Last Death"})
        Me.cboLifeDeath2.Location = New System.Drawing.Point(9, 43)
        Me.cboLifeDeath2.Name = "cboLifeDeath2"
        Me.cboLifeDeath2.Size = New System.Drawing.Size(112, 21)
        Me.cboLifeDeath2.TabIndex = 1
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
        'optExistLife
        '
        Me.optExistLife.BackColor = System.Drawing.Color.Transparent
        Me.optExistLife.Enabled = False
        Me.optExistLife.HideDontKnowOption = False
        Me.optExistLife.Location = New System.Drawing.Point(330, 455)
        Me.optExistLife.Name = "optExistLife"
        Me.optExistLife.Size = New System.Drawing.Size(195, 16)
        Me.optExistLife.TabIndex = 3
        Me.optExistLife.Visible = False
        '
        'LabelExistLife
        '
        Me.LabelExistLife.Location = New System.Drawing.Point(15, 455)
        Me.LabelExistLife.Name = "LabelExistLife"
        Me.LabelExistLife.Size = New System.Drawing.Size(309, 16)
        Me.LabelExistLife.TabIndex = 108
        Me.LabelExistLife.Text = "Do you have any existing life or CI policies? "
        Me.LabelExistLife.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelExistLife.Visible = False
        '
        'lblCriticalIllnessCover
        '
        Me.lblCriticalIllnessCover.Location = New System.Drawing.Point(15, 94)
        Me.lblCriticalIllnessCover.Name = "lblCriticalIllnessCover"
        Me.lblCriticalIllnessCover.Size = New System.Drawing.Size(309, 16)
        Me.lblCriticalIllnessCover.TabIndex = 84
        Me.lblCriticalIllnessCover.Text = "What level of critical illness cover would be required £"
        Me.lblCriticalIllnessCover.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCriticalIllnessCover.Visible = False
        '
        'CombineCILabel
        '
        Me.CombineCILabel.Location = New System.Drawing.Point(15, 361)
        Me.CombineCILabel.Name = "CombineCILabel"
        Me.CombineCILabel.Size = New System.Drawing.Size(309, 16)
        Me.CombineCILabel.TabIndex = 88
        Me.CombineCILabel.Text = "Combine Critical Illness Cover?"
        Me.CombineCILabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LifeTerm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelExistLife)
        Me.Controls.Add(Me.optExistLife)
        Me.Controls.Add(Me.gbxApplicant2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblPremiumIncrease)
        Me.Controls.Add(Me.lblIncrease)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gbxApplicant1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.CombineCILabel)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.LabelWaiver)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblCriticalIllnessCover)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboProtectFor)
        Me.Controls.Add(Me.lblProtectFor)
        Me.Name = "LifeTerm"
        Me.Size = New System.Drawing.Size(738, 478)
        Me.gbxApplicant1.ResumeLayout(False)
        Me.gbxApplicant1.PerformLayout()
        Me.gbxApplicant2.ResumeLayout(False)
        Me.gbxApplicant2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboProtectFor As System.Windows.Forms.ComboBox
    Friend WithEvents lblProtectFor As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LabelWaiver As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents gbxApplicant1 As System.Windows.Forms.GroupBox
    Friend WithEvents optMoreSmoking1 As crm.OptMore
    Friend WithEvents numTermTerm1 As crm.NumberBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents numTermCover1 As crm.NumberBox
    Friend WithEvents cboLifeDeath1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboProtectWhat1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBasis1 As System.Windows.Forms.ComboBox
    Friend WithEvents optMoreHealth1 As crm.OptMore
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optWaiver1 As crm.OptionYesNo
    Friend WithEvents optPremiumIncrease1 As crm.OptionYesNo
    Friend WithEvents optGura1 As crm.OptionYesNo
    Friend WithEvents cboIncrease1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblIncrease As System.Windows.Forms.Label
    Friend WithEvents lblPremiumIncrease As System.Windows.Forms.Label
    Friend WithEvents optMoreMaterialFacts1 As crm.OptMore
    Friend WithEvents optLifeTrust1 As crm.OptionYesNo
    Friend WithEvents optTerminalIllness1 As crm.OptionYesNo
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbxApplicant2 As System.Windows.Forms.GroupBox
    Friend WithEvents optMoreMaterialFacts2 As crm.OptMore
    Friend WithEvents optLifeTrust2 As crm.OptionYesNo
    Friend WithEvents optTerminalIllness2 As crm.OptionYesNo
    Friend WithEvents optWaiver2 As crm.OptionYesNo
    Friend WithEvents optPremiumIncrease2 As crm.OptionYesNo
    Friend WithEvents optGura2 As crm.OptionYesNo
    Friend WithEvents cboIncrease2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBasis2 As System.Windows.Forms.ComboBox
    Friend WithEvents optMoreHealth2 As crm.OptMore
    Friend WithEvents optMoreSmoking2 As crm.OptMore
    Friend WithEvents numTermTerm2 As crm.NumberBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numTermCover2 As crm.NumberBox
    Friend WithEvents cboLifeDeath2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboProtectWhat2 As System.Windows.Forms.ComboBox
    Friend WithEvents CoverType1 As crm.FactFindNew.Insurance.Sesame.CoverType
    Friend WithEvents CoverType2 As crm.FactFindNew.Insurance.Sesame.CoverType
    Friend WithEvents BInsuranceQuote1 As System.Windows.Forms.Button
    Friend WithEvents BInsuranceQuote2 As System.Windows.Forms.Button
    Friend WithEvents optExistLife As crm.OptionYesNoDontKnow
    Friend WithEvents LabelExistLife As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblCriticalIllnessCover As System.Windows.Forms.Label
    Friend WithEvents txtCICover1 As crm.NumberBox
    Friend WithEvents txtCICover2 As crm.NumberBox
    Friend WithEvents CombineCIOptionYesNo1 As crm.OptionYesNo
    Friend WithEvents CombineCIOptionYesNo2 As crm.OptionYesNo
    Friend WithEvents CombineCILabel As System.Windows.Forms.Label
End Class
End Namespace
