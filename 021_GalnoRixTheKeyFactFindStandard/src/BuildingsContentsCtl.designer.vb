Namespace Insurance
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuildingsContentsCtl
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ButtonHomeQuote As System.Windows.Forms.Button
    Friend WithEvents ButtonContentsQuote As System.Windows.Forms.Button
    Friend WithEvents ExcessViewComboBox As System.Windows.Forms.ComboBox
    Private WithEvents ExcessViewLabel As System.Windows.Forms.Label
    Friend WithEvents BldVoluntaryExcessNumberBox As crm.NumberBox
    Friend WithEvents BldExcessHowMuchLabel As System.Windows.Forms.Label
    Friend WithEvents optBbusiness As crm.OptMore
    Friend WithEvents LabelExistProt As System.Windows.Forms.Label
    Friend WithEvents BldContExistingOption As crm.OptionYesNoDontKnow
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ContentsExcessOption As crm.OptionYesNo

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabBuild = New System.Windows.Forms.TabPage
        Me.LabelExistProt = New System.Windows.Forms.Label
        Me.BldContExistingOption = New crm.OptionYesNoDontKnow
        Me.ExcessViewComboBox = New System.Windows.Forms.ComboBox
        Me.ButtonHomeQuote = New System.Windows.Forms.Button
        Me.optBunoccupied = New crm.OptMore
        Me.optBbusiness = New crm.OptMore
        Me.optBclaims = New crm.OptMore
        Me.optBrefused = New crm.OptMore
        Me.txtCostEvid = New System.Windows.Forms.TextBox
        Me.BldVoluntaryExcessNumberBox = New crm.NumberBox
        Me.numBcoverRequired = New crm.NumberBox
        Me.numRebuildCost = New crm.NumberBox
        Me.optBgoodRepair = New crm.OptionYesNo
        Me.optBexcess = New crm.OptionYesNo
        Me.optBaccidental = New crm.OptionYesNo
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.BldExcessHowMuchLabel = New System.Windows.Forms.Label
        Me.lblBexcess = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblCostEvid = New System.Windows.Forms.Label
        Me.lblRebuildCost = New System.Windows.Forms.Label
        Me.optBconvictions = New crm.OptionYesNo
        Me.Label3 = New System.Windows.Forms.Label
        Me.optBfloodinfsigns = New crm.OptionYesNo
        Me.Label2 = New System.Windows.Forms.Label
        Me.optBflooding = New crm.OptionYesNo
        Me.ExcessViewLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabContents = New System.Windows.Forms.TabPage
        Me.ButtonContentsQuote = New System.Windows.Forms.Button
        Me.PanelProtReq = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.optChomeEmg = New crm.OptionYesNo
        Me.optClegal = New crm.OptionYesNo
        Me.optCgardenEq = New crm.OptionYesNo
        Me.optCcycles = New crm.OptionYesNo
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ContExcessHowMuchLabel = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.numCexcess = New crm.NumberBox
        Me.optCfacts = New crm.OptMore
        Me.optCawayHome = New crm.OptMore
        Me.optChighRisk = New crm.OptMore
        Me.ContentsExcessOption = New crm.OptionYesNo
        Me.optCclaim = New crm.OptMore
        Me.optCaccidental = New crm.OptionYesNo
        Me.numCcover = New crm.NumberBox
        Me.TabControl1.SuspendLayout()
        Me.TabBuild.SuspendLayout()
        Me.TabContents.SuspendLayout()
        Me.PanelProtReq.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabBuild)
        Me.TabControl1.Controls.Add(Me.TabContents)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(676, 469)
        Me.TabControl1.TabIndex = 0
        '
        'TabBuild
        '
        Me.TabBuild.Controls.Add(Me.LabelExistProt)
        Me.TabBuild.Controls.Add(Me.BldContExistingOption)
        Me.TabBuild.Controls.Add(Me.ExcessViewComboBox)
        Me.TabBuild.Controls.Add(Me.ButtonHomeQuote)
        Me.TabBuild.Controls.Add(Me.optBunoccupied)
        Me.TabBuild.Controls.Add(Me.optBbusiness)
        Me.TabBuild.Controls.Add(Me.optBclaims)
        Me.TabBuild.Controls.Add(Me.optBrefused)
        Me.TabBuild.Controls.Add(Me.txtCostEvid)
        Me.TabBuild.Controls.Add(Me.BldVoluntaryExcessNumberBox)
        Me.TabBuild.Controls.Add(Me.numBcoverRequired)
        Me.TabBuild.Controls.Add(Me.numRebuildCost)
        Me.TabBuild.Controls.Add(Me.optBgoodRepair)
        Me.TabBuild.Controls.Add(Me.optBexcess)
        Me.TabBuild.Controls.Add(Me.optBaccidental)
        Me.TabBuild.Controls.Add(Me.Label13)
        Me.TabBuild.Controls.Add(Me.Label12)
        Me.TabBuild.Controls.Add(Me.Label11)
        Me.TabBuild.Controls.Add(Me.Label10)
        Me.TabBuild.Controls.Add(Me.Label9)
        Me.TabBuild.Controls.Add(Me.BldExcessHowMuchLabel)
        Me.TabBuild.Controls.Add(Me.lblBexcess)
        Me.TabBuild.Controls.Add(Me.Label7)
        Me.TabBuild.Controls.Add(Me.Label6)
        Me.TabBuild.Controls.Add(Me.lblCostEvid)
        Me.TabBuild.Controls.Add(Me.lblRebuildCost)
        Me.TabBuild.Controls.Add(Me.optBconvictions)
        Me.TabBuild.Controls.Add(Me.Label3)
        Me.TabBuild.Controls.Add(Me.optBfloodinfsigns)
        Me.TabBuild.Controls.Add(Me.Label2)
        Me.TabBuild.Controls.Add(Me.optBflooding)
        Me.TabBuild.Controls.Add(Me.ExcessViewLabel)
        Me.TabBuild.Controls.Add(Me.Label1)
        Me.TabBuild.Location = New System.Drawing.Point(4, 22)
        Me.TabBuild.Name = "TabBuild"
        Me.TabBuild.Size = New System.Drawing.Size(668, 443)
        Me.TabBuild.TabIndex = 0
        Me.TabBuild.Text = "Buildings"
        Me.TabBuild.UseVisualStyleBackColor = True
        '
        'LabelExistProt
        '
        Me.LabelExistProt.Location = New System.Drawing.Point(-4, 391)
        Me.LabelExistProt.Name = "LabelExistProt"
        Me.LabelExistProt.Size = New System.Drawing.Size(301, 16)
        Me.LabelExistProt.TabIndex = 137
        Me.LabelExistProt.Text = "Do you have any existing buildings cover in place already?"
        Me.LabelExistProt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BldContExistingOption
        '
        Me.BldContExistingOption.BackColor = System.Drawing.Color.Transparent
        Me.BldContExistingOption.HideDontKnowOption = False
        Me.BldContExistingOption.Location = New System.Drawing.Point(300, 391)
        Me.BldContExistingOption.Name = "BldContExistingOption"
        Me.BldContExistingOption.Size = New System.Drawing.Size(184, 16)
        Me.BldContExistingOption.TabIndex = 15
        '
        'ExcessViewComboBox
        '
        Me.ExcessViewComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExcessViewComboBox.FormattingEnabled = True
        Me.ExcessViewComboBox.Items.AddRange(New Object() {"Prefer higher monthly premium and lower excesses when you claim", "Prefer lower monthly premiums and higher excesses when you claim"})
        Me.ExcessViewComboBox.Location = New System.Drawing.Point(300, 15)
        Me.ExcessViewComboBox.Name = "ExcessViewComboBox"
        Me.ExcessViewComboBox.Size = New System.Drawing.Size(345, 21)
        Me.ExcessViewComboBox.TabIndex = 0
        '
        'ButtonHomeQuote
        '
        Me.ButtonHomeQuote.Location = New System.Drawing.Point(570, 407)
        Me.ButtonHomeQuote.Name = "ButtonHomeQuote"
        Me.ButtonHomeQuote.Size = New System.Drawing.Size(75, 23)
        Me.ButtonHomeQuote.TabIndex = 16
        Me.ButtonHomeQuote.Text = "Quote"
        Me.ButtonHomeQuote.UseVisualStyleBackColor = True
        '
        'optBunoccupied
        '
        Me.optBunoccupied.BackColor = System.Drawing.Color.Transparent
        Me.optBunoccupied.Location = New System.Drawing.Point(300, 338)
        Me.optBunoccupied.Name = "optBunoccupied"
        Me.optBunoccupied.NotesDescription = "Buildings Unoccupied"
        Me.optBunoccupied.NotesRef = "BuildingsUnOc"
        Me.optBunoccupied.SalesInfoUID = Nothing
        Me.optBunoccupied.Size = New System.Drawing.Size(184, 16)
        Me.optBunoccupied.TabIndex = 13
        '
        'optBbusiness
        '
        Me.optBbusiness.BackColor = System.Drawing.Color.Transparent
        Me.optBbusiness.Location = New System.Drawing.Point(300, 266)
        Me.optBbusiness.Name = "optBbusiness"
        Me.optBbusiness.NotesDescription = "Buildings Purposes"
        Me.optBbusiness.NotesRef = "BuildingsPurposes"
        Me.optBbusiness.SalesInfoUID = Nothing
        Me.optBbusiness.Size = New System.Drawing.Size(184, 16)
        Me.optBbusiness.TabIndex = 10
        '
        'optBclaims
        '
        Me.optBclaims.BackColor = System.Drawing.Color.Transparent
        Me.optBclaims.Location = New System.Drawing.Point(300, 288)
        Me.optBclaims.Name = "optBclaims"
        Me.optBclaims.NotesDescription = "Buildings Claims"
        Me.optBclaims.NotesRef = "BuildingsClaims"
        Me.optBclaims.SalesInfoUID = Nothing
        Me.optBclaims.Size = New System.Drawing.Size(184, 16)
        Me.optBclaims.TabIndex = 11
        '
        'optBrefused
        '
        Me.optBrefused.BackColor = System.Drawing.Color.Transparent
        Me.optBrefused.Location = New System.Drawing.Point(300, 364)
        Me.optBrefused.Name = "optBrefused"
        Me.optBrefused.NotesDescription = "Buildings Insurance Refused"
        Me.optBrefused.NotesRef = "BuildingsRefused"
        Me.optBrefused.SalesInfoUID = Nothing
        Me.optBrefused.Size = New System.Drawing.Size(184, 16)
        Me.optBrefused.TabIndex = 14
        '
        'txtCostEvid
        '
        Me.txtCostEvid.Location = New System.Drawing.Point(300, 153)
        Me.txtCostEvid.MaxLength = 150
        Me.txtCostEvid.Name = "txtCostEvid"
        Me.txtCostEvid.Size = New System.Drawing.Size(345, 20)
        Me.txtCostEvid.TabIndex = 5
        '
        'BldVoluntaryExcessNumberBox
        '
        Me.BldVoluntaryExcessNumberBox.Enabled = False
        Me.BldVoluntaryExcessNumberBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BldVoluntaryExcessNumberBox.Location = New System.Drawing.Point(300, 242)
        Me.BldVoluntaryExcessNumberBox.MaxLength = 8
        Me.BldVoluntaryExcessNumberBox.Name = "BldVoluntaryExcessNumberBox"
        Me.BldVoluntaryExcessNumberBox.Readonly = False
        Me.BldVoluntaryExcessNumberBox.Size = New System.Drawing.Size(58, 20)
        Me.BldVoluntaryExcessNumberBox.TabIndex = 9
        Me.BldVoluntaryExcessNumberBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BldVoluntaryExcessNumberBox.Value = Nothing
        Me.BldVoluntaryExcessNumberBox.Visible = False
        '
        'numBcoverRequired
        '
        Me.numBcoverRequired.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBcoverRequired.Location = New System.Drawing.Point(300, 178)
        Me.numBcoverRequired.MaxLength = 8
        Me.numBcoverRequired.Name = "numBcoverRequired"
        Me.numBcoverRequired.Readonly = False
        Me.numBcoverRequired.Size = New System.Drawing.Size(120, 20)
        Me.numBcoverRequired.TabIndex = 6
        Me.numBcoverRequired.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBcoverRequired.Value = Nothing
        '
        'numRebuildCost
        '
        Me.numRebuildCost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numRebuildCost.Location = New System.Drawing.Point(300, 128)
        Me.numRebuildCost.MaxLength = 8
        Me.numRebuildCost.Name = "numRebuildCost"
        Me.numRebuildCost.Readonly = False
        Me.numRebuildCost.Size = New System.Drawing.Size(120, 20)
        Me.numRebuildCost.TabIndex = 4
        Me.numRebuildCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numRebuildCost.Value = Nothing
        '
        'optBgoodRepair
        '
        Me.optBgoodRepair.BackColor = System.Drawing.Color.Transparent
        Me.optBgoodRepair.Location = New System.Drawing.Point(300, 311)
        Me.optBgoodRepair.Name = "optBgoodRepair"
        Me.optBgoodRepair.Size = New System.Drawing.Size(120, 16)
        Me.optBgoodRepair.TabIndex = 12
        '
        'optBexcess
        '
        Me.optBexcess.BackColor = System.Drawing.Color.Transparent
        Me.optBexcess.Location = New System.Drawing.Point(300, 222)
        Me.optBexcess.Name = "optBexcess"
        Me.optBexcess.Size = New System.Drawing.Size(120, 16)
        Me.optBexcess.TabIndex = 8
        '
        'optBaccidental
        '
        Me.optBaccidental.BackColor = System.Drawing.Color.Transparent
        Me.optBaccidental.Location = New System.Drawing.Point(300, 200)
        Me.optBaccidental.Name = "optBaccidental"
        Me.optBaccidental.Size = New System.Drawing.Size(120, 16)
        Me.optBaccidental.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(7, 358)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(290, 33)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Have you or anyone in your home been refused buildings insurance?"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(7, 328)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(290, 35)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Will your home be unoccupied for more than 30 days a year?"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(7, 311)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(290, 16)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Is your home in a good state of repair? "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 288)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(290, 16)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Have you had any claims in the last 5 years?"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(7, 266)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(290, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Is the building used for business purposes?"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BldExcessHowMuchLabel
        '
        Me.BldExcessHowMuchLabel.Location = New System.Drawing.Point(7, 244)
        Me.BldExcessHowMuchLabel.Name = "BldExcessHowMuchLabel"
        Me.BldExcessHowMuchLabel.Size = New System.Drawing.Size(290, 16)
        Me.BldExcessHowMuchLabel.TabIndex = 13
        Me.BldExcessHowMuchLabel.Text = "How much?"
        Me.BldExcessHowMuchLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BldExcessHowMuchLabel.Visible = False
        '
        'lblBexcess
        '
        Me.lblBexcess.Location = New System.Drawing.Point(7, 222)
        Me.lblBexcess.Name = "lblBexcess"
        Me.lblBexcess.Size = New System.Drawing.Size(290, 16)
        Me.lblBexcess.TabIndex = 13
        Me.lblBexcess.Text = "Do you require a voluntary excess?"
        Me.lblBexcess.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(7, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(290, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Do you require Accidental Damage?"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(7, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(290, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "What level of cover is required £"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCostEvid
        '
        Me.lblCostEvid.Location = New System.Drawing.Point(7, 157)
        Me.lblCostEvid.Name = "lblCostEvid"
        Me.lblCostEvid.Size = New System.Drawing.Size(290, 16)
        Me.lblCostEvid.TabIndex = 8
        Me.lblCostEvid.Text = "How is this evidenced?"
        Me.lblCostEvid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRebuildCost
        '
        Me.lblRebuildCost.Location = New System.Drawing.Point(7, 129)
        Me.lblRebuildCost.Name = "lblRebuildCost"
        Me.lblRebuildCost.Size = New System.Drawing.Size(290, 16)
        Me.lblRebuildCost.TabIndex = 6
        Me.lblRebuildCost.Text = "What is the estimated rebuilding cost £"
        Me.lblRebuildCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optBconvictions
        '
        Me.optBconvictions.BackColor = System.Drawing.Color.Transparent
        Me.optBconvictions.Location = New System.Drawing.Point(300, 94)
        Me.optBconvictions.Name = "optBconvictions"
        Me.optBconvictions.Size = New System.Drawing.Size(120, 16)
        Me.optBconvictions.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(290, 40)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Have you or anyone else in your home had or have any criminal conviction other tha" & _
            "n minor convictions in the past 5 years?"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optBfloodinfsigns
        '
        Me.optBfloodinfsigns.BackColor = System.Drawing.Color.Transparent
        Me.optBfloodinfsigns.Location = New System.Drawing.Point(300, 63)
        Me.optBfloodinfsigns.Name = "optBfloodinfsigns"
        Me.optBfloodinfsigns.Size = New System.Drawing.Size(120, 16)
        Me.optBfloodinfsigns.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(290, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Does the property show signs of flooding or subsidence?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optBflooding
        '
        Me.optBflooding.BackColor = System.Drawing.Color.Transparent
        Me.optBflooding.Location = New System.Drawing.Point(300, 41)
        Me.optBflooding.Name = "optBflooding"
        Me.optBflooding.Size = New System.Drawing.Size(120, 16)
        Me.optBflooding.TabIndex = 1
        '
        'ExcessViewLabel
        '
        Me.ExcessViewLabel.Location = New System.Drawing.Point(7, 18)
        Me.ExcessViewLabel.Name = "ExcessViewLabel"
        Me.ExcessViewLabel.Size = New System.Drawing.Size(290, 16)
        Me.ExcessViewLabel.TabIndex = 0
        Me.ExcessViewLabel.Text = "What is your view in relation to policy excesses?"
        Me.ExcessViewLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Does the area have a history of subsidence or flooding?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabContents
        '
        Me.TabContents.Controls.Add(Me.ButtonContentsQuote)
        Me.TabContents.Controls.Add(Me.PanelProtReq)
        Me.TabContents.Controls.Add(Me.Label25)
        Me.TabContents.Controls.Add(Me.Label20)
        Me.TabContents.Controls.Add(Me.Label18)
        Me.TabContents.Controls.Add(Me.Label17)
        Me.TabContents.Controls.Add(Me.ContExcessHowMuchLabel)
        Me.TabContents.Controls.Add(Me.Label5)
        Me.TabContents.Controls.Add(Me.Label15)
        Me.TabContents.Controls.Add(Me.Label14)
        Me.TabContents.Controls.Add(Me.numCexcess)
        Me.TabContents.Controls.Add(Me.optCfacts)
        Me.TabContents.Controls.Add(Me.optCawayHome)
        Me.TabContents.Controls.Add(Me.optChighRisk)
        Me.TabContents.Controls.Add(Me.ContentsExcessOption)
        Me.TabContents.Controls.Add(Me.optCclaim)
        Me.TabContents.Controls.Add(Me.optCaccidental)
        Me.TabContents.Controls.Add(Me.numCcover)
        Me.TabContents.Location = New System.Drawing.Point(4, 22)
        Me.TabContents.Name = "TabContents"
        Me.TabContents.Size = New System.Drawing.Size(668, 443)
        Me.TabContents.TabIndex = 1
        Me.TabContents.Text = "Contents"
        Me.TabContents.UseVisualStyleBackColor = True
        '
        'ButtonContentsQuote
        '
        Me.ButtonContentsQuote.Location = New System.Drawing.Point(572, 408)
        Me.ButtonContentsQuote.Name = "ButtonContentsQuote"
        Me.ButtonContentsQuote.Size = New System.Drawing.Size(75, 23)
        Me.ButtonContentsQuote.TabIndex = 9
        Me.ButtonContentsQuote.Text = "Quote"
        Me.ButtonContentsQuote.UseVisualStyleBackColor = True
        '
        'PanelProtReq
        '
        Me.PanelProtReq.Controls.Add(Me.Label19)
        Me.PanelProtReq.Controls.Add(Me.optChomeEmg)
        Me.PanelProtReq.Controls.Add(Me.optClegal)
        Me.PanelProtReq.Controls.Add(Me.optCgardenEq)
        Me.PanelProtReq.Controls.Add(Me.optCcycles)
        Me.PanelProtReq.Controls.Add(Me.Label24)
        Me.PanelProtReq.Controls.Add(Me.Label23)
        Me.PanelProtReq.Controls.Add(Me.Label22)
        Me.PanelProtReq.Controls.Add(Me.Label21)
        Me.PanelProtReq.Location = New System.Drawing.Point(145, 187)
        Me.PanelProtReq.Name = "PanelProtReq"
        Me.PanelProtReq.Size = New System.Drawing.Size(316, 105)
        Me.PanelProtReq.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(114, 13)
        Me.Label19.TabIndex = 54
        Me.Label19.Text = "Protection required for:"
        '
        'optChomeEmg
        '
        Me.optChomeEmg.BackColor = System.Drawing.Color.Transparent
        Me.optChomeEmg.Location = New System.Drawing.Point(179, 81)
        Me.optChomeEmg.Name = "optChomeEmg"
        Me.optChomeEmg.Size = New System.Drawing.Size(88, 16)
        Me.optChomeEmg.TabIndex = 3
        '
        'optClegal
        '
        Me.optClegal.BackColor = System.Drawing.Color.Transparent
        Me.optClegal.Location = New System.Drawing.Point(179, 62)
        Me.optClegal.Name = "optClegal"
        Me.optClegal.Size = New System.Drawing.Size(88, 16)
        Me.optClegal.TabIndex = 2
        '
        'optCgardenEq
        '
        Me.optCgardenEq.BackColor = System.Drawing.Color.Transparent
        Me.optCgardenEq.Location = New System.Drawing.Point(179, 43)
        Me.optCgardenEq.Name = "optCgardenEq"
        Me.optCgardenEq.Size = New System.Drawing.Size(88, 16)
        Me.optCgardenEq.TabIndex = 1
        '
        'optCcycles
        '
        Me.optCcycles.BackColor = System.Drawing.Color.Transparent
        Me.optCcycles.Location = New System.Drawing.Point(179, 23)
        Me.optCcycles.Name = "optCcycles"
        Me.optCcycles.Size = New System.Drawing.Size(88, 16)
        Me.optCcycles.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(56, 81)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(122, 16)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "Home Emergency "
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(56, 62)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(122, 16)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = "Legal Costs"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(56, 43)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(122, 16)
        Me.Label22.TabIndex = 57
        Me.Label22.Text = "Garden Equipment "
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(56, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(122, 16)
        Me.Label21.TabIndex = 56
        Me.Label21.Text = "Pedal Cycles "
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(74, 318)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(249, 30)
        Me.Label25.TabIndex = 71
        Me.Label25.Text = "Are there any other material facts to disclose which may affect your insurance?"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(49, 300)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(274, 16)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "Have you had a claim in the last 5 years? "
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(49, 163)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(274, 16)
        Me.Label18.TabIndex = 53
        Me.Label18.Text = "Any items to be covered for use outside the home?"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(49, 141)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(274, 16)
        Me.Label17.TabIndex = 52
        Me.Label17.Text = "Any high risk items to be insured separately?"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ContExcessHowMuchLabel
        '
        Me.ContExcessHowMuchLabel.Location = New System.Drawing.Point(49, 117)
        Me.ContExcessHowMuchLabel.Name = "ContExcessHowMuchLabel"
        Me.ContExcessHowMuchLabel.Size = New System.Drawing.Size(274, 16)
        Me.ContExcessHowMuchLabel.TabIndex = 51
        Me.ContExcessHowMuchLabel.Text = "What voluntary excess is required £"
        Me.ContExcessHowMuchLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ContExcessHowMuchLabel.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(49, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(274, 16)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Do you require a voluntary excess?"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(49, 71)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(274, 16)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "Do you require Accidental Damage?"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(49, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(274, 16)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = "What level of cover is required £"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numCexcess
        '
        Me.numCexcess.Enabled = False
        Me.numCexcess.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numCexcess.Location = New System.Drawing.Point(324, 116)
        Me.numCexcess.MaxLength = 8
        Me.numCexcess.Name = "numCexcess"
        Me.numCexcess.Readonly = False
        Me.numCexcess.Size = New System.Drawing.Size(120, 20)
        Me.numCexcess.TabIndex = 3
        Me.numCexcess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCexcess.Value = Nothing
        Me.numCexcess.Visible = False
        '
        'optCfacts
        '
        Me.optCfacts.BackColor = System.Drawing.Color.Transparent
        Me.optCfacts.Location = New System.Drawing.Point(324, 325)
        Me.optCfacts.Name = "optCfacts"
        Me.optCfacts.NotesDescription = "Contents Disclose"
        Me.optCfacts.NotesRef = "ContentsDisclose"
        Me.optCfacts.SalesInfoUID = Nothing
        Me.optCfacts.Size = New System.Drawing.Size(184, 16)
        Me.optCfacts.TabIndex = 8
        '
        'optCawayHome
        '
        Me.optCawayHome.BackColor = System.Drawing.Color.Transparent
        Me.optCawayHome.Location = New System.Drawing.Point(324, 163)
        Me.optCawayHome.Name = "optCawayHome"
        Me.optCawayHome.NotesDescription = "Contents Outside of home"
        Me.optCawayHome.NotesRef = "ContentsOH"
        Me.optCawayHome.SalesInfoUID = Nothing
        Me.optCawayHome.Size = New System.Drawing.Size(184, 16)
        Me.optCawayHome.TabIndex = 5
        '
        'optChighRisk
        '
        Me.optChighRisk.BackColor = System.Drawing.Color.Transparent
        Me.optChighRisk.Location = New System.Drawing.Point(324, 141)
        Me.optChighRisk.Name = "optChighRisk"
        Me.optChighRisk.NotesDescription = "Contents High Risk Items"
        Me.optChighRisk.NotesRef = "ContentsHR"
        Me.optChighRisk.SalesInfoUID = Nothing
        Me.optChighRisk.Size = New System.Drawing.Size(184, 16)
        Me.optChighRisk.TabIndex = 4
        '
        'ContentsExcessOption
        '
        Me.ContentsExcessOption.BackColor = System.Drawing.Color.Transparent
        Me.ContentsExcessOption.Location = New System.Drawing.Point(324, 94)
        Me.ContentsExcessOption.Name = "ContentsExcessOption"
        Me.ContentsExcessOption.Size = New System.Drawing.Size(120, 16)
        Me.ContentsExcessOption.TabIndex = 2
        '
        'optCclaim
        '
        Me.optCclaim.BackColor = System.Drawing.Color.Transparent
        Me.optCclaim.Location = New System.Drawing.Point(324, 300)
        Me.optCclaim.Name = "optCclaim"
        Me.optCclaim.NotesDescription = "Contents Claims"
        Me.optCclaim.NotesRef = "ContentsClaims"
        Me.optCclaim.SalesInfoUID = Nothing
        Me.optCclaim.Size = New System.Drawing.Size(184, 16)
        Me.optCclaim.TabIndex = 7
        '
        'optCaccidental
        '
        Me.optCaccidental.BackColor = System.Drawing.Color.Transparent
        Me.optCaccidental.Location = New System.Drawing.Point(324, 71)
        Me.optCaccidental.Name = "optCaccidental"
        Me.optCaccidental.Size = New System.Drawing.Size(120, 16)
        Me.optCaccidental.TabIndex = 1
        '
        'numCcover
        '
        Me.numCcover.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numCcover.Location = New System.Drawing.Point(324, 45)
        Me.numCcover.MaxLength = 8
        Me.numCcover.Name = "numCcover"
        Me.numCcover.Readonly = False
        Me.numCcover.Size = New System.Drawing.Size(120, 20)
        Me.numCcover.TabIndex = 0
        Me.numCcover.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCcover.Value = Nothing
        '
        'BuildingsContentsCtl
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "BuildingsContentsCtl"
        Me.Size = New System.Drawing.Size(679, 473)
        Me.TabControl1.ResumeLayout(False)
        Me.TabBuild.ResumeLayout(False)
        Me.TabBuild.PerformLayout()
        Me.TabContents.ResumeLayout(False)
        Me.TabContents.PerformLayout()
        Me.PanelProtReq.ResumeLayout(False)
        Me.PanelProtReq.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents optBunoccupied As crm.OptMore
    Friend WithEvents optBclaims As crm.OptMore
    Friend WithEvents optBrefused As crm.OptMore
    Friend WithEvents txtCostEvid As TextBox
    Friend WithEvents numBcoverRequired As crm.NumberBox
    Friend WithEvents numRebuildCost As crm.NumberBox
    Friend WithEvents optBgoodRepair As crm.OptionYesNo
    Friend WithEvents optBexcess As crm.OptionYesNo
    Friend WithEvents optBaccidental As crm.OptionYesNo
    Friend WithEvents optBconvictions As crm.OptionYesNo
    Friend WithEvents optBfloodinfsigns As crm.OptionYesNo
    Friend WithEvents optBflooding As crm.OptionYesNo
    Friend WithEvents numCexcess As crm.NumberBox
    Friend WithEvents optCfacts As crm.OptMore
    Friend WithEvents optCawayHome As crm.OptMore
    Friend WithEvents optChighRisk As crm.OptMore
    Friend WithEvents optCclaim As crm.OptMore
    Friend WithEvents optChomeEmg As crm.OptionYesNo
    Friend WithEvents optClegal As crm.OptionYesNo
    Friend WithEvents optCgardenEq As crm.OptionYesNo
    Friend WithEvents optCcycles As crm.OptionYesNo
    Friend WithEvents optCaccidental As crm.OptionYesNo
    Friend WithEvents numCcover As crm.NumberBox
    Public WithEvents TabBuild As System.Windows.Forms.TabPage
    Private WithEvents TabContents As System.Windows.Forms.TabPage
    Friend WithEvents ContExcessHowMuchLabel As Label
    Friend WithEvents PanelProtReq As Panel
    Friend WithEvents lblRebuildCost As Label
    Friend WithEvents lblBexcess As Label
    Friend WithEvents lblCostEvid As Label
End Class
End Namespace
