<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuildingsContentsCtl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabBuild = New System.Windows.Forms.TabPage()
        Me.lblPinkExplanatory = New System.Windows.Forms.Label()
        Me.optBunoccupied = New crm.OptMore()
        Me.optBclaims = New crm.OptMore()
        Me.optBrefused = New crm.OptMore()
        Me.txtCostEvid = New System.Windows.Forms.TextBox()
        Me.numBcoverRequired = New crm.NumberBox()
        Me.numRebuildCost = New crm.NumberBox()
        Me.optBgoodRepair = New crm.OptionYesNo()
        Me.optBbusiness = New crm.OptionYesNo()
        Me.optBexcess = New crm.OptionYesNo()
        Me.optBaccidental = New crm.OptionYesNo()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblBexcess = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblCostEvid = New System.Windows.Forms.Label()
        Me.lblRebuildCost = New System.Windows.Forms.Label()
        Me.optBconvictions = New crm.OptionYesNo()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optBfloodinfsigns = New crm.OptionYesNo()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.optBflooding = New crm.OptionYesNo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabContents = New System.Windows.Forms.TabPage()
        Me.PanelProtReq = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.optChomeEmg = New crm.OptionYesNo()
        Me.optClegal = New crm.OptionYesNo()
        Me.optCgardenEq = New crm.OptionYesNo()
        Me.optCcycles = New crm.OptionYesNo()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblCexcess = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.numCexcess = New crm.NumberBox()
        Me.optCfacts = New crm.OptMore()
        Me.optCawayHome = New crm.OptMore()
        Me.optChighRisk = New crm.OptMore()
        Me.optCclaim = New crm.OptMore()
        Me.optCaccidental = New crm.OptionYesNo()
        Me.numCcover = New crm.NumberBox()
        Me.ButtonContentsQuote = New System.Windows.Forms.Button()
        Me.ButtonHomeQuote = New System.Windows.Forms.Button()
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
        Me.TabControl1.Size = New System.Drawing.Size(605, 469)
        Me.TabControl1.TabIndex = 0
        '
        'TabBuild
        '
        Me.TabBuild.Controls.Add(Me.ButtonHomeQuote)
        Me.TabBuild.Controls.Add(Me.lblPinkExplanatory)
        Me.TabBuild.Controls.Add(Me.optBunoccupied)
        Me.TabBuild.Controls.Add(Me.optBclaims)
        Me.TabBuild.Controls.Add(Me.optBrefused)
        Me.TabBuild.Controls.Add(Me.txtCostEvid)
        Me.TabBuild.Controls.Add(Me.numBcoverRequired)
        Me.TabBuild.Controls.Add(Me.numRebuildCost)
        Me.TabBuild.Controls.Add(Me.optBgoodRepair)
        Me.TabBuild.Controls.Add(Me.optBbusiness)
        Me.TabBuild.Controls.Add(Me.optBexcess)
        Me.TabBuild.Controls.Add(Me.optBaccidental)
        Me.TabBuild.Controls.Add(Me.Label13)
        Me.TabBuild.Controls.Add(Me.Label12)
        Me.TabBuild.Controls.Add(Me.Label11)
        Me.TabBuild.Controls.Add(Me.Label10)
        Me.TabBuild.Controls.Add(Me.Label9)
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
        Me.TabBuild.Controls.Add(Me.Label1)
        Me.TabBuild.Location = New System.Drawing.Point(4, 22)
        Me.TabBuild.Name = "TabBuild"
        Me.TabBuild.Size = New System.Drawing.Size(597, 443)
        Me.TabBuild.TabIndex = 0
        Me.TabBuild.Text = "Buildings"
        Me.TabBuild.UseVisualStyleBackColor = True
        '
        'lblPinkExplanatory
        '
        Me.lblPinkExplanatory.Location = New System.Drawing.Point(16, 376)
        Me.lblPinkExplanatory.Name = "lblPinkExplanatory"
        Me.lblPinkExplanatory.Size = New System.Drawing.Size(568, 32)
        Me.lblPinkExplanatory.TabIndex = 19
        Me.lblPinkExplanatory.Text = "I have explained, some lenders may charge an administration fee to the client should they wish to arrange the buildings insurance through an outside agency."
        Me.lblPinkExplanatory.Visible = False
        '
        'optBunoccupied
        '
        Me.optBunoccupied.BackColor = System.Drawing.Color.Transparent
        Me.optBunoccupied.Location = New System.Drawing.Point(376, 336)
        Me.optBunoccupied.Name = "optBunoccupied"
        Me.optBunoccupied.NotesDescription = "Buildings Unoccupied"
        Me.optBunoccupied.NotesRef = "BuildingsUnOc"
        Me.optBunoccupied.SalesInfoUID = Nothing
        Me.optBunoccupied.Size = New System.Drawing.Size(184, 16)
        Me.optBunoccupied.TabIndex = 11
        '
        'optBclaims
        '
        Me.optBclaims.BackColor = System.Drawing.Color.Transparent
        Me.optBclaims.Location = New System.Drawing.Point(312, 288)
        Me.optBclaims.Name = "optBclaims"
        Me.optBclaims.NotesDescription = "Buildings Claims"
        Me.optBclaims.NotesRef = "BuildingsClaims"
        Me.optBclaims.SalesInfoUID = Nothing
        Me.optBclaims.Size = New System.Drawing.Size(184, 16)
        Me.optBclaims.TabIndex = 9
        '
        'optBrefused
        '
        Me.optBrefused.BackColor = System.Drawing.Color.Transparent
        Me.optBrefused.Location = New System.Drawing.Point(376, 360)
        Me.optBrefused.Name = "optBrefused"
        Me.optBrefused.NotesDescription = "Buildings Insurance Refused"
        Me.optBrefused.NotesRef = "BuildingsRefused"
        Me.optBrefused.SalesInfoUID = Nothing
        Me.optBrefused.Size = New System.Drawing.Size(184, 16)
        Me.optBrefused.TabIndex = 12
        '
        'txtCostEvid
        '
        Me.txtCostEvid.Location = New System.Drawing.Point(312, 152)
        Me.txtCostEvid.MaxLength = 150
        Me.txtCostEvid.Name = "txtCostEvid"
        Me.txtCostEvid.Size = New System.Drawing.Size(256, 20)
        Me.txtCostEvid.TabIndex = 4
        '
        'numBcoverRequired
        '
        Me.numBcoverRequired.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numBcoverRequired.Location = New System.Drawing.Point(312, 184)
        Me.numBcoverRequired.MaxLength = 8
        Me.numBcoverRequired.Name = "numBcoverRequired"
        Me.numBcoverRequired.Readonly = False
        Me.numBcoverRequired.Size = New System.Drawing.Size(120, 20)
        Me.numBcoverRequired.TabIndex = 5
        Me.numBcoverRequired.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBcoverRequired.Value = Nothing
        '
        'numRebuildCost
        '
        Me.numRebuildCost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numRebuildCost.Location = New System.Drawing.Point(312, 120)
        Me.numRebuildCost.MaxLength = 8
        Me.numRebuildCost.Name = "numRebuildCost"
        Me.numRebuildCost.Readonly = False
        Me.numRebuildCost.Size = New System.Drawing.Size(120, 20)
        Me.numRebuildCost.TabIndex = 3
        Me.numRebuildCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numRebuildCost.Value = Nothing
        '
        'optBgoodRepair
        '
        Me.optBgoodRepair.BackColor = System.Drawing.Color.Transparent
        Me.optBgoodRepair.Location = New System.Drawing.Point(312, 312)
        Me.optBgoodRepair.Name = "optBgoodRepair"
        Me.optBgoodRepair.Size = New System.Drawing.Size(120, 16)
        Me.optBgoodRepair.TabIndex = 10
        '
        'optBbusiness
        '
        Me.optBbusiness.BackColor = System.Drawing.Color.Transparent
        Me.optBbusiness.Location = New System.Drawing.Point(312, 264)
        Me.optBbusiness.Name = "optBbusiness"
        Me.optBbusiness.Size = New System.Drawing.Size(120, 16)
        Me.optBbusiness.TabIndex = 8
        '
        'optBexcess
        '
        Me.optBexcess.BackColor = System.Drawing.Color.Transparent
        Me.optBexcess.Location = New System.Drawing.Point(312, 240)
        Me.optBexcess.Name = "optBexcess"
        Me.optBexcess.Size = New System.Drawing.Size(120, 16)
        Me.optBexcess.TabIndex = 7
        '
        'optBaccidental
        '
        Me.optBaccidental.BackColor = System.Drawing.Color.Transparent
        Me.optBaccidental.Location = New System.Drawing.Point(312, 216)
        Me.optBaccidental.Name = "optBaccidental"
        Me.optBaccidental.Size = New System.Drawing.Size(120, 16)
        Me.optBaccidental.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 360)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(364, 16)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Have you or anyone in your home been refused buildings insurance?"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 336)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(312, 16)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Will your home be unoccupied for more than 30 days a year?"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 312)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(232, 16)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Is your home in a good state of repair? "
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 288)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(240, 16)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Have you had any claims in the last 5 years?"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 264)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(232, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Is the building used for business purposes?"
        '
        'lblBexcess
        '
        Me.lblBexcess.Location = New System.Drawing.Point(6, 240)
        Me.lblBexcess.Name = "lblBexcess"
        Me.lblBexcess.Size = New System.Drawing.Size(208, 16)
        Me.lblBexcess.TabIndex = 13
        Me.lblBexcess.Text = "Do you require a voluntary excess?"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(224, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Do you require Accidental Damage?"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "What level of cover is required £"
        '
        'lblCostEvid
        '
        Me.lblCostEvid.Location = New System.Drawing.Point(6, 160)
        Me.lblCostEvid.Name = "lblCostEvid"
        Me.lblCostEvid.Size = New System.Drawing.Size(232, 16)
        Me.lblCostEvid.TabIndex = 8
        Me.lblCostEvid.Text = "How is this evidenced?"
        '
        'lblRebuildCost
        '
        Me.lblRebuildCost.Location = New System.Drawing.Point(6, 128)
        Me.lblRebuildCost.Name = "lblRebuildCost"
        Me.lblRebuildCost.Size = New System.Drawing.Size(224, 16)
        Me.lblRebuildCost.TabIndex = 6
        Me.lblRebuildCost.Text = "What is the estimated rebuilding cost £"
        '
        'optBconvictions
        '
        Me.optBconvictions.BackColor = System.Drawing.Color.Transparent
        Me.optBconvictions.Location = New System.Drawing.Point(312, 80)
        Me.optBconvictions.Name = "optBconvictions"
        Me.optBconvictions.Size = New System.Drawing.Size(120, 16)
        Me.optBconvictions.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(279, 48)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Have you or anyone else in your home had or have any criminal conviction other than minor convictions in the past 5 years?"
        '
        'optBfloodinfsigns
        '
        Me.optBfloodinfsigns.BackColor = System.Drawing.Color.Transparent
        Me.optBfloodinfsigns.Location = New System.Drawing.Point(312, 48)
        Me.optBfloodinfsigns.Name = "optBfloodinfsigns"
        Me.optBfloodinfsigns.Size = New System.Drawing.Size(120, 16)
        Me.optBfloodinfsigns.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(290, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Does the property show signs of flooding or subsidence?"
        '
        'optBflooding
        '
        Me.optBflooding.BackColor = System.Drawing.Color.Transparent
        Me.optBflooding.Location = New System.Drawing.Point(312, 16)
        Me.optBflooding.Name = "optBflooding"
        Me.optBflooding.Size = New System.Drawing.Size(120, 16)
        Me.optBflooding.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Does the area have a history of subsidence or flooding?"
        '
        'TabContents
        '
        Me.TabContents.Controls.Add(Me.ButtonContentsQuote)
        Me.TabContents.Controls.Add(Me.PanelProtReq)
        Me.TabContents.Controls.Add(Me.Label25)
        Me.TabContents.Controls.Add(Me.Label20)
        Me.TabContents.Controls.Add(Me.Label18)
        Me.TabContents.Controls.Add(Me.Label17)
        Me.TabContents.Controls.Add(Me.lblCexcess)
        Me.TabContents.Controls.Add(Me.Label15)
        Me.TabContents.Controls.Add(Me.Label14)
        Me.TabContents.Controls.Add(Me.numCexcess)
        Me.TabContents.Controls.Add(Me.optCfacts)
        Me.TabContents.Controls.Add(Me.optCawayHome)
        Me.TabContents.Controls.Add(Me.optChighRisk)
        Me.TabContents.Controls.Add(Me.optCclaim)
        Me.TabContents.Controls.Add(Me.optCaccidental)
        Me.TabContents.Controls.Add(Me.numCcover)
        Me.TabContents.Location = New System.Drawing.Point(4, 22)
        Me.TabContents.Name = "TabContents"
        Me.TabContents.Size = New System.Drawing.Size(597, 443)
        Me.TabContents.TabIndex = 1
        Me.TabContents.Text = "Contents"
        Me.TabContents.UseVisualStyleBackColor = True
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
        Me.PanelProtReq.Location = New System.Drawing.Point(24, 136)
        Me.PanelProtReq.Name = "PanelProtReq"
        Me.PanelProtReq.Size = New System.Drawing.Size(316, 112)
        Me.PanelProtReq.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(160, 16)
        Me.Label19.TabIndex = 54
        Me.Label19.Text = "Protection required for:"
        '
        'optChomeEmg
        '
        Me.optChomeEmg.BackColor = System.Drawing.Color.Transparent
        Me.optChomeEmg.Location = New System.Drawing.Point(184, 96)
        Me.optChomeEmg.Name = "optChomeEmg"
        Me.optChomeEmg.Size = New System.Drawing.Size(88, 16)
        Me.optChomeEmg.TabIndex = 3
        '
        'optClegal
        '
        Me.optClegal.BackColor = System.Drawing.Color.Transparent
        Me.optClegal.Location = New System.Drawing.Point(184, 72)
        Me.optClegal.Name = "optClegal"
        Me.optClegal.Size = New System.Drawing.Size(88, 16)
        Me.optClegal.TabIndex = 2
        '
        'optCgardenEq
        '
        Me.optCgardenEq.BackColor = System.Drawing.Color.Transparent
        Me.optCgardenEq.Location = New System.Drawing.Point(184, 48)
        Me.optCgardenEq.Name = "optCgardenEq"
        Me.optCgardenEq.Size = New System.Drawing.Size(88, 16)
        Me.optCgardenEq.TabIndex = 1
        '
        'optCcycles
        '
        Me.optCcycles.BackColor = System.Drawing.Color.Transparent
        Me.optCcycles.Location = New System.Drawing.Point(184, 24)
        Me.optCcycles.Name = "optCcycles"
        Me.optCcycles.Size = New System.Drawing.Size(88, 16)
        Me.optCcycles.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(56, 96)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(160, 16)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "Home Emergency "
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(56, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(160, 16)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = "Legal Costs"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(56, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(160, 16)
        Me.Label22.TabIndex = 57
        Me.Label22.Text = "Garden Equipment "
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(56, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(160, 16)
        Me.Label21.TabIndex = 56
        Me.Label21.Text = "Pedal Cycles "
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(16, 320)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(272, 24)
        Me.Label25.TabIndex = 71
        Me.Label25.Text = "Are there any other material facts to disclose which may affect your insurance?"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(16, 264)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(248, 16)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "Have you had a claim in the last 5 years? "
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(24, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(272, 16)
        Me.Label18.TabIndex = 53
        Me.Label18.Text = "Any items to be covered for use outside the home?"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(24, 88)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(256, 16)
        Me.Label17.TabIndex = 52
        Me.Label17.Text = "Any high risk items to be insured separately?"
        '
        'lblCexcess
        '
        Me.lblCexcess.Location = New System.Drawing.Point(24, 64)
        Me.lblCexcess.Name = "lblCexcess"
        Me.lblCexcess.Size = New System.Drawing.Size(200, 16)
        Me.lblCexcess.TabIndex = 51
        Me.lblCexcess.Text = "What voluntary excess is required £"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(24, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(200, 16)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "Do you require Accidental Damage?"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(24, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(200, 16)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = "What level of cover is required £"
        '
        'numCexcess
        '
        Me.numCexcess.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numCexcess.Location = New System.Drawing.Point(304, 64)
        Me.numCexcess.MaxLength = 8
        Me.numCexcess.Name = "numCexcess"
        Me.numCexcess.Readonly = False
        Me.numCexcess.Size = New System.Drawing.Size(120, 20)
        Me.numCexcess.TabIndex = 2
        Me.numCexcess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCexcess.Value = Nothing
        '
        'optCfacts
        '
        Me.optCfacts.BackColor = System.Drawing.Color.Transparent
        Me.optCfacts.Location = New System.Drawing.Point(304, 320)
        Me.optCfacts.Name = "optCfacts"
        Me.optCfacts.NotesDescription = "Contents Disclose"
        Me.optCfacts.NotesRef = "ContentsDisclose"
        Me.optCfacts.SalesInfoUID = Nothing
        Me.optCfacts.Size = New System.Drawing.Size(184, 16)
        Me.optCfacts.TabIndex = 7
        '
        'optCawayHome
        '
        Me.optCawayHome.BackColor = System.Drawing.Color.Transparent
        Me.optCawayHome.Location = New System.Drawing.Point(304, 112)
        Me.optCawayHome.Name = "optCawayHome"
        Me.optCawayHome.NotesDescription = "Contents Outside of home"
        Me.optCawayHome.NotesRef = "ContentsOH"
        Me.optCawayHome.SalesInfoUID = Nothing
        Me.optCawayHome.Size = New System.Drawing.Size(184, 16)
        Me.optCawayHome.TabIndex = 4
        '
        'optChighRisk
        '
        Me.optChighRisk.BackColor = System.Drawing.Color.Transparent
        Me.optChighRisk.Location = New System.Drawing.Point(304, 88)
        Me.optChighRisk.Name = "optChighRisk"
        Me.optChighRisk.NotesDescription = "Contents High Risk Items"
        Me.optChighRisk.NotesRef = "ContentsHR"
        Me.optChighRisk.SalesInfoUID = Nothing
        Me.optChighRisk.Size = New System.Drawing.Size(184, 16)
        Me.optChighRisk.TabIndex = 3
        '
        'optCclaim
        '
        Me.optCclaim.BackColor = System.Drawing.Color.Transparent
        Me.optCclaim.Location = New System.Drawing.Point(304, 264)
        Me.optCclaim.Name = "optCclaim"
        Me.optCclaim.NotesDescription = "Contents Claims"
        Me.optCclaim.NotesRef = "ContentsClaims"
        Me.optCclaim.SalesInfoUID = Nothing
        Me.optCclaim.Size = New System.Drawing.Size(184, 16)
        Me.optCclaim.TabIndex = 6
        '
        'optCaccidental
        '
        Me.optCaccidental.BackColor = System.Drawing.Color.Transparent
        Me.optCaccidental.Location = New System.Drawing.Point(304, 40)
        Me.optCaccidental.Name = "optCaccidental"
        Me.optCaccidental.Size = New System.Drawing.Size(120, 16)
        Me.optCaccidental.TabIndex = 1
        '
        'numCcover
        '
        Me.numCcover.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numCcover.Location = New System.Drawing.Point(304, 16)
        Me.numCcover.MaxLength = 8
        Me.numCcover.Name = "numCcover"
        Me.numCcover.Readonly = False
        Me.numCcover.Size = New System.Drawing.Size(120, 20)
        Me.numCcover.TabIndex = 0
        Me.numCcover.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numCcover.Value = Nothing
        '
        'ButtonContentsQuote
        '
        Me.ButtonContentsQuote.Location = New System.Drawing.Point(508, 408)
        Me.ButtonContentsQuote.Name = "ButtonContentsQuote"
        Me.ButtonContentsQuote.Size = New System.Drawing.Size(75, 23)
        Me.ButtonContentsQuote.TabIndex = 72
        Me.ButtonContentsQuote.Text = "Quote"
        Me.ButtonContentsQuote.UseVisualStyleBackColor = True
        '
        'ButtonHomeQuote
        '
        Me.ButtonHomeQuote.Location = New System.Drawing.Point(509, 411)
        Me.ButtonHomeQuote.Name = "ButtonHomeQuote"
        Me.ButtonHomeQuote.Size = New System.Drawing.Size(75, 23)
        Me.ButtonHomeQuote.TabIndex = 20
        Me.ButtonHomeQuote.Text = "Quote"
        Me.ButtonHomeQuote.UseVisualStyleBackColor = True
        '
        'BuildingsContentsCtl
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "BuildingsContentsCtl"
        Me.Size = New System.Drawing.Size(608, 473)
        Me.TabControl1.ResumeLayout(False)
        Me.TabBuild.ResumeLayout(False)
        Me.TabBuild.PerformLayout()
        Me.TabContents.ResumeLayout(False)
        Me.TabContents.PerformLayout()
        Me.PanelProtReq.ResumeLayout(False)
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
    Friend WithEvents txtCostEvid As System.Windows.Forms.TextBox
    Friend WithEvents numBcoverRequired As crm.NumberBox
    Friend WithEvents numRebuildCost As crm.NumberBox
    Friend WithEvents optBgoodRepair As crm.OptionYesNo
    Friend WithEvents optBbusiness As crm.OptionYesNo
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
    Friend WithEvents lblCexcess As System.Windows.Forms.Label
    Friend WithEvents PanelProtReq As System.Windows.Forms.Panel
    Friend WithEvents lblRebuildCost As System.Windows.Forms.Label
    Friend WithEvents lblBexcess As System.Windows.Forms.Label
    Friend WithEvents lblCostEvid As System.Windows.Forms.Label
    Friend WithEvents lblPinkExplanatory As System.Windows.Forms.Label
    Friend WithEvents ButtonHomeQuote As System.Windows.Forms.Button
    Friend WithEvents ButtonContentsQuote As System.Windows.Forms.Button

End Class
