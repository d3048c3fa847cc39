Namespace FactFindNew.Insurance
Partial Class InsuranceNeeds
    Inherits System.Windows.Forms.UserControl
    Implements IFieldBinding
    
    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tabControlIns = New System.Windows.Forms.TabControl
        Me.TabNeeds = New System.Windows.Forms.TabPage
        Me.pnlJointContainer = New System.Windows.Forms.Panel
        Me.PanelJoint = New System.Windows.Forms.Panel
        Me.txtBuild2 = New System.Windows.Forms.TextBox
        Me.txtContents2 = New System.Windows.Forms.TextBox
        Me.txtASU2 = New System.Windows.Forms.TextBox
        Me.txtLife2 = New System.Windows.Forms.TextBox
        Me.optWill2 = New crm.OptionYesNo
        Me.optCont2 = New crm.OptionYesNo
        Me.optBuild2 = New crm.OptionYesNo
        Me.optPMI2 = New crm.OptionYesNo
        Me.optASU2 = New crm.OptionYesNo
        Me.optCI2 = New crm.OptionYesNo
        Me.optLife2 = New crm.OptionYesNo
        Me.pnlApp1 = New System.Windows.Forms.Panel
        Me.pnlApp1Dock = New System.Windows.Forms.Panel
        Me.LabelLifeRequiredCover = New System.Windows.Forms.Label
        Me.txtContents1 = New System.Windows.Forms.TextBox
        Me.optLife1 = New crm.OptionYesNo
        Me.txtBuild1 = New System.Windows.Forms.TextBox
        Me.LabelCICoverRequired = New System.Windows.Forms.Label
        Me.txtASU1 = New System.Windows.Forms.TextBox
        Me.optCI1 = New crm.OptionYesNo
        Me.txtLife1 = New System.Windows.Forms.TextBox
        Me.LabelASUcoverRequired = New System.Windows.Forms.Label
        Me.optWill1 = New crm.OptionYesNo
        Me.optASU1 = New crm.OptionYesNo
        Me.LabelMadeWill = New System.Windows.Forms.Label
        Me.lblPMI = New System.Windows.Forms.Label
        Me.optCont1 = New crm.OptionYesNo
        Me.optPMI1 = New crm.OptionYesNo
        Me.lblContents = New System.Windows.Forms.Label
        Me.lblBuildings = New System.Windows.Forms.Label
        Me.optBuild1 = New crm.OptionYesNo
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabBC = New System.Windows.Forms.TabPage
        Me.BuildingsContents_1 = New crm.BuildingsContentsCtl
        Me.TabASU = New System.Windows.Forms.TabPage
        Me.Asu1 = New crm.ASU
        Me.TabCR_IP = New System.Windows.Forms.TabPage
        Me.cmbPriority1 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblReason8 = New System.Windows.Forms.Label
        Me.txtReason8 = New System.Windows.Forms.TextBox
        Me.txtReason9 = New System.Windows.Forms.TextBox
        Me.cmbPriority9 = New System.Windows.Forms.ComboBox
        Me.cmbPriority8 = New System.Windows.Forms.ComboBox
        Me.cmbPriority7 = New System.Windows.Forms.ComboBox
        Me.cmbPriority6 = New System.Windows.Forms.ComboBox
        Me.cmbPriority5 = New System.Windows.Forms.ComboBox
        Me.cmbPriority4 = New System.Windows.Forms.ComboBox
        Me.cmbPriority3 = New System.Windows.Forms.ComboBox
        Me.cmbPriority2 = New System.Windows.Forms.ComboBox
        Me.lblReason9 = New System.Windows.Forms.Label
        Me.txtReason7 = New System.Windows.Forms.TextBox
        Me.lblReason7 = New System.Windows.Forms.Label
        Me.txtReason6 = New System.Windows.Forms.TextBox
        Me.lblReason6 = New System.Windows.Forms.Label
        Me.txtReason5 = New System.Windows.Forms.TextBox
        Me.lblReason5 = New System.Windows.Forms.Label
        Me.txtReason4 = New System.Windows.Forms.TextBox
        Me.lblReason4 = New System.Windows.Forms.Label
        Me.txtReason3 = New System.Windows.Forms.TextBox
        Me.lblReason3 = New System.Windows.Forms.Label
        Me.txtReason2 = New System.Windows.Forms.TextBox
        Me.lblReason2 = New System.Windows.Forms.Label
        Me.txtReason1 = New System.Windows.Forms.TextBox
        Me.lblReason1 = New System.Windows.Forms.Label
        Me.lblPriority = New System.Windows.Forms.Label
        Me.lblQ9 = New System.Windows.Forms.Label
        Me.lblQ8 = New System.Windows.Forms.Label
        Me.lblQ7 = New System.Windows.Forms.Label
        Me.lblQ6 = New System.Windows.Forms.Label
        Me.lblQ5 = New System.Windows.Forms.Label
        Me.lblQ4 = New System.Windows.Forms.Label
        Me.lblQ3 = New System.Windows.Forms.Label
        Me.lblQ2 = New System.Windows.Forms.Label
        Me.pnlIPApp2 = New System.Windows.Forms.Panel
        Me.optApp2Q9 = New crm.OptionYesNo
        Me.optApp2Q8 = New crm.OptionYesNo
        Me.optApp2Q7 = New crm.OptionYesNo
        Me.optApp2Q6 = New crm.OptionYesNo
        Me.optApp2Q5 = New crm.OptionYesNo
        Me.optApp2Q4 = New crm.OptionYesNo
        Me.optApp2Q3 = New crm.OptionYesNo
        Me.optApp2Q2 = New crm.OptionYesNo
        Me.lblApp2 = New System.Windows.Forms.Label
        Me.optApp2Q1 = New crm.OptionYesNo
        Me.lblApp1 = New System.Windows.Forms.Label
        Me.lblQ1 = New System.Windows.Forms.Label
        Me.optApp1Q9 = New crm.OptionYesNo
        Me.optApp1Q8 = New crm.OptionYesNo
        Me.optApp1Q7 = New crm.OptionYesNo
        Me.optApp1Q6 = New crm.OptionYesNo
        Me.optApp1Q5 = New crm.OptionYesNo
        Me.optApp1Q4 = New crm.OptionYesNo
        Me.optApp1Q3 = New crm.OptionYesNo
        Me.optApp1Q2 = New crm.OptionYesNo
        Me.optApp1Q1 = New crm.OptionYesNo
        Me.TabPMI = New System.Windows.Forms.TabPage
        Me.Pmi1 = New crm.PMI
        Me.TabPHI = New System.Windows.Forms.TabPage
        Me.ButtonIncomeProtectionQuote = New System.Windows.Forms.Button
        Me.Phi1 = New crm.PHI
        Me.TabCIC = New System.Windows.Forms.TabPage
        Me.ButtonCriticalIllnessQuote = New System.Windows.Forms.Button
        Me.PanelCICcrap = New System.Windows.Forms.Panel
        Me.optCICchildren = New crm.OptionYesNo
        Me.optExtBenefits = New crm.OptionYesNo
        Me.optLimitedBenefits = New crm.OptionYesNo
        Me.lblCICChildren = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblCICLtmBen = New System.Windows.Forms.Label
        Me.optCICPermDis = New crm.OptionYesNo
        Me.Label29 = New System.Windows.Forms.Label
        Me.optCICBuyBack = New crm.OptionYesNo
        Me.lblCICBuyBack = New System.Windows.Forms.Label
        Me.matMaterialFactsCIC = New crm.MaterialFacts
        Me.CICcover = New crm.TermCICShared
        Me.TabMPPI = New System.Windows.Forms.TabPage
        Me.Asu2 = New crm.ASU
        Me.TabCR_GI = New System.Windows.Forms.TabPage
        Me.txtReason10 = New System.Windows.Forms.TextBox
        Me.txtReason11 = New System.Windows.Forms.TextBox
        Me.txtReason12 = New System.Windows.Forms.TextBox
        Me.lblExplanatory2 = New System.Windows.Forms.Label
        Me.lblExplanatory = New System.Windows.Forms.Label
        Me.cmbPriority12 = New System.Windows.Forms.ComboBox
        Me.cmbPriority11 = New System.Windows.Forms.ComboBox
        Me.cmbPriority10 = New System.Windows.Forms.ComboBox
        Me.lblReason12 = New System.Windows.Forms.Label
        Me.lblReason11 = New System.Windows.Forms.Label
        Me.lblReason10 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.pnlGIApp2 = New System.Windows.Forms.Panel
        Me.optApp2Q12 = New crm.OptionYesNo
        Me.optApp2Q11 = New crm.OptionYesNo
        Me.Label32 = New System.Windows.Forms.Label
        Me.optApp2Q10 = New crm.OptionYesNo
        Me.lblApp11 = New System.Windows.Forms.Label
        Me.lblQ10 = New System.Windows.Forms.Label
        Me.lblQ11 = New System.Windows.Forms.Label
        Me.lblQ12 = New System.Windows.Forms.Label
        Me.optApp1Q12 = New crm.OptionYesNo
        Me.optApp1Q11 = New crm.OptionYesNo
        Me.optApp1Q10 = New crm.OptionYesNo
        Me.TabLife = New System.Windows.Forms.TabPage
        Me.CombineCIOptionYesNo = New crm.OptionYesNo
        Me.CombineCILabel = New System.Windows.Forms.Label
        Me.ButtonLifeQuote = New System.Windows.Forms.Button
        Me.cboLifeDeath = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.matMaterialFactsLife = New crm.MaterialFacts
        Me.optLifeTrust = New crm.OptionYesNo
        Me.LifeCover1 = New crm.TermCICShared
        Me.TabLifeSesame = New System.Windows.Forms.TabPage
        Me.LifeTerm = New crm.FactFindNew.Insurance.Sesame.LifeTerm
        Me.TabCICSesame = New System.Windows.Forms.TabPage
        Me.CriticalIllness = New crm.FactFindNew.Insurance.Sesame.CriticalIllness
        Me.TabPHISesame = New System.Windows.Forms.TabPage
        Me.IncomeProtection = New crm.FactFindNew.Insurance.Sesame.IncomeProtection
        Me.TabASUSesame = New System.Windows.Forms.TabPage
        Me.PPI = New crm.FactFindNew.Insurance.Sesame.PPI
        Me.TabBCSesame = New System.Windows.Forms.TabPage
        Me.BuildingsContents = New crm.FactFindNew.Insurance.Sesame.BuildingsContents
        Me.TabLanvalorBC = New System.Windows.Forms.TabPage
        Me.BuildingsContentsLanvalor = New crm.FactFindNew.Insurance.Lanvalor.BuildingsContents
        Me.MandatoryExtender = New crm.MandatoryExtender(Me.components)
        Me.tabControlIns.SuspendLayout()
        Me.TabNeeds.SuspendLayout()
        Me.pnlJointContainer.SuspendLayout()
        Me.PanelJoint.SuspendLayout()
        Me.pnlApp1.SuspendLayout()
        Me.pnlApp1Dock.SuspendLayout()
        Me.TabBC.SuspendLayout()
        Me.TabASU.SuspendLayout()
        Me.TabCR_IP.SuspendLayout()
        Me.pnlIPApp2.SuspendLayout()
        Me.TabPMI.SuspendLayout()
        Me.TabPHI.SuspendLayout()
        Me.TabCIC.SuspendLayout()
        Me.PanelCICcrap.SuspendLayout()
        Me.TabMPPI.SuspendLayout()
        Me.TabCR_GI.SuspendLayout()
        Me.pnlGIApp2.SuspendLayout()
        Me.TabLife.SuspendLayout()
        Me.TabLifeSesame.SuspendLayout()
        Me.TabCICSesame.SuspendLayout()
        Me.TabPHISesame.SuspendLayout()
        Me.TabASUSesame.SuspendLayout()
        Me.TabBCSesame.SuspendLayout()
        Me.TabLanvalorBC.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControlIns
        '
        Me.tabControlIns.Controls.Add(Me.TabNeeds)
        Me.tabControlIns.Controls.Add(Me.TabBC)
        Me.tabControlIns.Controls.Add(Me.TabASU)
        Me.tabControlIns.Controls.Add(Me.TabCR_IP)
        Me.tabControlIns.Controls.Add(Me.TabPMI)
        Me.tabControlIns.Controls.Add(Me.TabPHI)
        Me.tabControlIns.Controls.Add(Me.TabCIC)
        Me.tabControlIns.Controls.Add(Me.TabMPPI)
        Me.tabControlIns.Controls.Add(Me.TabCR_GI)
        Me.tabControlIns.Controls.Add(Me.TabLife)
        Me.tabControlIns.Controls.Add(Me.TabLifeSesame)
        Me.tabControlIns.Controls.Add(Me.TabCICSesame)
        Me.tabControlIns.Controls.Add(Me.TabPHISesame)
        Me.tabControlIns.Controls.Add(Me.TabASUSesame)
        Me.tabControlIns.Controls.Add(Me.TabBCSesame)
        Me.tabControlIns.Controls.Add(Me.TabLanvalorBC)
        Me.tabControlIns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControlIns.Location = New System.Drawing.Point(0, 0)
        Me.tabControlIns.Name = "tabControlIns"
        Me.tabControlIns.SelectedIndex = 0
        Me.tabControlIns.Size = New System.Drawing.Size(720, 554)
        Me.tabControlIns.TabIndex = 0
        '
        'TabNeeds
        '
        Me.TabNeeds.Controls.Add(Me.pnlJointContainer)
        Me.TabNeeds.Controls.Add(Me.pnlApp1)
        Me.TabNeeds.Controls.Add(Me.Label10)
        Me.TabNeeds.Controls.Add(Me.Label2)
        Me.TabNeeds.Location = New System.Drawing.Point(4, 22)
        Me.TabNeeds.Name = "TabNeeds"
        Me.TabNeeds.Size = New System.Drawing.Size(712, 528)
        Me.TabNeeds.TabIndex = 0
        Me.TabNeeds.Text = "Cover Required"
        Me.TabNeeds.UseVisualStyleBackColor = True
        '
        'pnlJointContainer
        '
        Me.pnlJointContainer.Controls.Add(Me.PanelJoint)
        Me.pnlJointContainer.Location = New System.Drawing.Point(520, 35)
        Me.pnlJointContainer.Name = "pnlJointContainer"
        Me.pnlJointContainer.Size = New System.Drawing.Size(189, 471)
        Me.pnlJointContainer.TabIndex = 32
        '
        'PanelJoint
        '
        Me.PanelJoint.Controls.Add(Me.txtBuild2)
        Me.PanelJoint.Controls.Add(Me.txtContents2)
        Me.PanelJoint.Controls.Add(Me.txtASU2)
        Me.PanelJoint.Controls.Add(Me.txtLife2)
        Me.PanelJoint.Controls.Add(Me.optWill2)
        Me.PanelJoint.Controls.Add(Me.optCont2)
        Me.PanelJoint.Controls.Add(Me.optBuild2)
        Me.PanelJoint.Controls.Add(Me.optPMI2)
        Me.PanelJoint.Controls.Add(Me.optASU2)
        Me.PanelJoint.Controls.Add(Me.optCI2)
        Me.PanelJoint.Controls.Add(Me.optLife2)
        Me.PanelJoint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelJoint.Location = New System.Drawing.Point(0, 0)
        Me.PanelJoint.Name = "PanelJoint"
        Me.PanelJoint.Size = New System.Drawing.Size(189, 471)
        Me.PanelJoint.TabIndex = 0
        '
        'txtBuild2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtBuild2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtBuild2.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtBuild2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtBuild2, Nothing)
        Me.txtBuild2.Enabled = False
        Me.txtBuild2.Location = New System.Drawing.Point(5, 261)
        Me.txtBuild2.MaxLength = 100
        Me.txtBuild2.Name = "txtBuild2"
        Me.txtBuild2.Size = New System.Drawing.Size(152, 20)
        Me.txtBuild2.TabIndex = 7
        Me.txtBuild2.Visible = False
        '
        'txtContents2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtContents2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtContents2.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtContents2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtContents2, Nothing)
        Me.txtContents2.Enabled = False
        Me.txtContents2.Location = New System.Drawing.Point(5, 309)
        Me.txtContents2.MaxLength = 100
        Me.txtContents2.Name = "txtContents2"
        Me.txtContents2.Size = New System.Drawing.Size(152, 20)
        Me.txtContents2.TabIndex = 9
        Me.txtContents2.Visible = False
        '
        'txtASU2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtASU2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtASU2.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtASU2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtASU2, Nothing)
        Me.txtASU2.Enabled = False
        Me.txtASU2.Location = New System.Drawing.Point(5, 148)
        Me.txtASU2.MaxLength = 100
        Me.txtASU2.Name = "txtASU2"
        Me.txtASU2.Size = New System.Drawing.Size(152, 20)
        Me.txtASU2.TabIndex = 4
        Me.txtASU2.Visible = False
        '
        'txtLife2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtLife2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtLife2.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtLife2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtLife2, Nothing)
        Me.txtLife2.Enabled = False
        Me.txtLife2.Location = New System.Drawing.Point(5, 35)
        Me.txtLife2.MaxLength = 100
        Me.txtLife2.Name = "txtLife2"
        Me.txtLife2.Size = New System.Drawing.Size(152, 20)
        Me.txtLife2.TabIndex = 1
        Me.txtLife2.Visible = False
        '
        'optWill2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optWill2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optWill2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optWill2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optWill2, Nothing)
        Me.optWill2.Location = New System.Drawing.Point(5, 337)
        Me.optWill2.Name = "optWill2"
        Me.optWill2.Size = New System.Drawing.Size(96, 16)
        Me.optWill2.TabIndex = 10
        '
        'optCont2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCont2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCont2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCont2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optCont2, Nothing)
        Me.optCont2.Location = New System.Drawing.Point(5, 289)
        Me.optCont2.Name = "optCont2"
        Me.optCont2.Size = New System.Drawing.Size(96, 16)
        Me.optCont2.TabIndex = 8
        '
        'optBuild2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optBuild2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optBuild2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optBuild2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optBuild2, Nothing)
        Me.optBuild2.Location = New System.Drawing.Point(5, 241)
        Me.optBuild2.Name = "optBuild2"
        Me.optBuild2.Size = New System.Drawing.Size(96, 16)
        Me.optBuild2.TabIndex = 6
        '
        'optPMI2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPMI2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optPMI2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPMI2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optPMI2, Nothing)
        Me.optPMI2.Location = New System.Drawing.Point(5, 193)
        Me.optPMI2.Name = "optPMI2"
        Me.optPMI2.Size = New System.Drawing.Size(96, 16)
        Me.optPMI2.TabIndex = 5
        '
        'optASU2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optASU2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optASU2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optASU2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optASU2, Nothing)
        Me.optASU2.Location = New System.Drawing.Point(5, 129)
        Me.optASU2.Name = "optASU2"
        Me.optASU2.Size = New System.Drawing.Size(96, 16)
        Me.optASU2.TabIndex = 3
        '
        'optCI2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCI2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCI2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCI2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optCI2, Nothing)
        Me.optCI2.Location = New System.Drawing.Point(5, 73)
        Me.optCI2.Name = "optCI2"
        Me.optCI2.Size = New System.Drawing.Size(96, 16)
        Me.optCI2.TabIndex = 2
        '
        'optLife2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optLife2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optLife2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optLife2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optLife2, Nothing)
        Me.optLife2.Location = New System.Drawing.Point(5, 17)
        Me.optLife2.Name = "optLife2"
        Me.optLife2.Size = New System.Drawing.Size(96, 16)
        Me.optLife2.TabIndex = 0
        '
        'pnlApp1
        '
        Me.pnlApp1.Controls.Add(Me.pnlApp1Dock)
        Me.pnlApp1.Location = New System.Drawing.Point(13, 35)
        Me.pnlApp1.Name = "pnlApp1"
        Me.pnlApp1.Size = New System.Drawing.Size(501, 471)
        Me.pnlApp1.TabIndex = 31
        '
        'pnlApp1Dock
        '
        Me.pnlApp1Dock.Controls.Add(Me.LabelLifeRequiredCover)
        Me.pnlApp1Dock.Controls.Add(Me.txtContents1)
        Me.pnlApp1Dock.Controls.Add(Me.optLife1)
        Me.pnlApp1Dock.Controls.Add(Me.txtBuild1)
        Me.pnlApp1Dock.Controls.Add(Me.LabelCICoverRequired)
        Me.pnlApp1Dock.Controls.Add(Me.txtASU1)
        Me.pnlApp1Dock.Controls.Add(Me.optCI1)
        Me.pnlApp1Dock.Controls.Add(Me.txtLife1)
        Me.pnlApp1Dock.Controls.Add(Me.LabelASUcoverRequired)
        Me.pnlApp1Dock.Controls.Add(Me.optWill1)
        Me.pnlApp1Dock.Controls.Add(Me.optASU1)
        Me.pnlApp1Dock.Controls.Add(Me.LabelMadeWill)
        Me.pnlApp1Dock.Controls.Add(Me.lblPMI)
        Me.pnlApp1Dock.Controls.Add(Me.optCont1)
        Me.pnlApp1Dock.Controls.Add(Me.optPMI1)
        Me.pnlApp1Dock.Controls.Add(Me.lblContents)
        Me.pnlApp1Dock.Controls.Add(Me.lblBuildings)
        Me.pnlApp1Dock.Controls.Add(Me.optBuild1)
        Me.pnlApp1Dock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlApp1Dock.Location = New System.Drawing.Point(0, 0)
        Me.pnlApp1Dock.Name = "pnlApp1Dock"
        Me.pnlApp1Dock.Size = New System.Drawing.Size(501, 471)
        Me.pnlApp1Dock.TabIndex = 0
        '
        'LabelLifeRequiredCover
        '
        Me.LabelLifeRequiredCover.Location = New System.Drawing.Point(5, 17)
        Me.LabelLifeRequiredCover.Name = "LabelLifeRequiredCover"
        Me.LabelLifeRequiredCover.Size = New System.Drawing.Size(319, 42)
        Me.LabelLifeRequiredCover.TabIndex = 0
        Me.LabelLifeRequiredCover.Text = "If you or your partner die, is it important that you protect against the financia" & _
            "l consequences of death? "
        '
        'txtContents1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtContents1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtContents1.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtContents1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtContents1, Nothing)
        Me.txtContents1.Enabled = False
        Me.txtContents1.Location = New System.Drawing.Point(327, 309)
        Me.txtContents1.MaxLength = 100
        Me.txtContents1.Name = "txtContents1"
        Me.txtContents1.Size = New System.Drawing.Size(152, 20)
        Me.txtContents1.TabIndex = 9
        Me.txtContents1.Visible = False
        '
        'optLife1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optLife1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optLife1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optLife1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optLife1, Nothing)
        Me.optLife1.Location = New System.Drawing.Point(327, 17)
        Me.optLife1.Name = "optLife1"
        Me.optLife1.Size = New System.Drawing.Size(96, 16)
        Me.optLife1.TabIndex = 0
        '
        'txtBuild1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtBuild1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtBuild1.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtBuild1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtBuild1, Nothing)
        Me.txtBuild1.Enabled = False
        Me.txtBuild1.Location = New System.Drawing.Point(327, 261)
        Me.txtBuild1.MaxLength = 100
        Me.txtBuild1.Name = "txtBuild1"
        Me.txtBuild1.Size = New System.Drawing.Size(152, 20)
        Me.txtBuild1.TabIndex = 7
        Me.txtBuild1.Visible = False
        '
        'LabelCICoverRequired
        '
        Me.LabelCICoverRequired.Location = New System.Drawing.Point(5, 73)
        Me.LabelCICoverRequired.Name = "LabelCICoverRequired"
        Me.LabelCICoverRequired.Size = New System.Drawing.Size(319, 48)
        Me.LabelCICoverRequired.TabIndex = 18
        Me.LabelCICoverRequired.Text = "If you or your partner were to suffer a critical illness or permanent disability," & _
            " is it important to repay your mortgage and other loans? "
        '
        'txtASU1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtASU1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtASU1.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtASU1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtASU1, Nothing)
        Me.txtASU1.Enabled = False
        Me.txtASU1.Location = New System.Drawing.Point(327, 148)
        Me.txtASU1.MaxLength = 100
        Me.txtASU1.Name = "txtASU1"
        Me.txtASU1.Size = New System.Drawing.Size(152, 20)
        Me.txtASU1.TabIndex = 4
        Me.txtASU1.Visible = False
        '
        'optCI1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCI1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCI1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCI1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optCI1, Nothing)
        Me.optCI1.Location = New System.Drawing.Point(327, 73)
        Me.optCI1.Name = "optCI1"
        Me.optCI1.Size = New System.Drawing.Size(96, 16)
        Me.optCI1.TabIndex = 2
        '
        'txtLife1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtLife1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtLife1.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtLife1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtLife1, Nothing)
        Me.txtLife1.Enabled = False
        Me.txtLife1.Location = New System.Drawing.Point(327, 35)
        Me.txtLife1.MaxLength = 100
        Me.txtLife1.Name = "txtLife1"
        Me.txtLife1.Size = New System.Drawing.Size(152, 20)
        Me.txtLife1.TabIndex = 1
        Me.txtLife1.Visible = False
        '
        'LabelASUcoverRequired
        '
        Me.LabelASUcoverRequired.Location = New System.Drawing.Point(5, 129)
        Me.LabelASUcoverRequired.Name = "LabelASUcoverRequired"
        Me.LabelASUcoverRequired.Size = New System.Drawing.Size(319, 48)
        Me.LabelASUcoverRequired.TabIndex = 20
        Me.LabelASUcoverRequired.Text = "If you or your partner were unable to work due to illness or accident, is it impo" & _
            "rtant to you to be able to pay your mortgage and bills? "
        '
        'optWill1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optWill1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optWill1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optWill1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optWill1, Nothing)
        Me.optWill1.Location = New System.Drawing.Point(327, 337)
        Me.optWill1.Name = "optWill1"
        Me.optWill1.Size = New System.Drawing.Size(96, 16)
        Me.optWill1.TabIndex = 10
        '
        'optASU1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optASU1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optASU1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optASU1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optASU1, Nothing)
        Me.optASU1.Location = New System.Drawing.Point(327, 129)
        Me.optASU1.Name = "optASU1"
        Me.optASU1.Size = New System.Drawing.Size(96, 16)
        Me.optASU1.TabIndex = 3
        '
        'LabelMadeWill
        '
        Me.LabelMadeWill.Location = New System.Drawing.Point(5, 337)
        Me.LabelMadeWill.Name = "LabelMadeWill"
        Me.LabelMadeWill.Size = New System.Drawing.Size(319, 41)
        Me.LabelMadeWill.TabIndex = 28
        Me.LabelMadeWill.Text = "Have you made a will?"
        '
        'lblPMI
        '
        Me.lblPMI.Location = New System.Drawing.Point(5, 193)
        Me.lblPMI.Name = "lblPMI"
        Me.lblPMI.Size = New System.Drawing.Size(319, 41)
        Me.lblPMI.TabIndex = 22
        Me.lblPMI.Text = "Do you or your partner require Private Medical Insurance? "
        '
        'optCont1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCont1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCont1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCont1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optCont1, Nothing)
        Me.optCont1.Location = New System.Drawing.Point(327, 289)
        Me.optCont1.Name = "optCont1"
        Me.optCont1.Size = New System.Drawing.Size(96, 16)
        Me.optCont1.TabIndex = 8
        '
        'optPMI1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPMI1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optPMI1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPMI1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optPMI1, Nothing)
        Me.optPMI1.Location = New System.Drawing.Point(327, 193)
        Me.optPMI1.Name = "optPMI1"
        Me.optPMI1.Size = New System.Drawing.Size(96, 16)
        Me.optPMI1.TabIndex = 5
        '
        'lblContents
        '
        Me.lblContents.Location = New System.Drawing.Point(5, 289)
        Me.lblContents.Name = "lblContents"
        Me.lblContents.Size = New System.Drawing.Size(319, 41)
        Me.lblContents.TabIndex = 26
        Me.lblContents.Text = "Do you wish to protect your contents? "
        '
        'lblBuildings
        '
        Me.lblBuildings.Location = New System.Drawing.Point(5, 241)
        Me.lblBuildings.Name = "lblBuildings"
        Me.lblBuildings.Size = New System.Drawing.Size(319, 42)
        Me.lblBuildings.TabIndex = 24
        Me.lblBuildings.Text = "Do you wish to protect your buildings? "
        '
        'optBuild1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optBuild1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optBuild1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optBuild1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optBuild1, Nothing)
        Me.optBuild1.Location = New System.Drawing.Point(327, 241)
        Me.optBuild1.Name = "optBuild1"
        Me.optBuild1.Size = New System.Drawing.Size(96, 16)
        Me.optBuild1.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(337, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Applicant 1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(525, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Applicant 2"
        '
        'TabBC
        '
        Me.TabBC.Controls.Add(Me.BuildingsContents_1)
        Me.TabBC.Location = New System.Drawing.Point(4, 22)
        Me.TabBC.Name = "TabBC"
        Me.TabBC.Size = New System.Drawing.Size(712, 528)
        Me.TabBC.TabIndex = 6
        Me.TabBC.Text = "Buildings/ Contents "
        Me.TabBC.UseVisualStyleBackColor = True
        '
        'BuildingsContents_1
        '
        Me.BuildingsContents_1.Location = New System.Drawing.Point(30, 13)
        Me.BuildingsContents_1.Name = "BuildingsContents_1"
        Me.BuildingsContents_1.ShowBuildings = False
        Me.BuildingsContents_1.ShowContents = False
        Me.BuildingsContents_1.Size = New System.Drawing.Size(661, 475)
        Me.BuildingsContents_1.TabIndex = 0
        '
        'TabASU
        '
        Me.TabASU.Controls.Add(Me.Asu1)
        Me.TabASU.Location = New System.Drawing.Point(4, 22)
        Me.TabASU.Name = "TabASU"
        Me.TabASU.Size = New System.Drawing.Size(712, 528)
        Me.TabASU.TabIndex = 3
        Me.TabASU.Text = "Income Protection/ASU"
        Me.TabASU.UseVisualStyleBackColor = True
        '
        'Asu1
        '
        Me.Asu1.Location = New System.Drawing.Point(16, 16)
        Me.Asu1.Name = "Asu1"
        Me.Asu1.Size = New System.Drawing.Size(661, 462)
        Me.Asu1.TabIndex = 0
        '
        'TabCR_IP
        '
        Me.TabCR_IP.Controls.Add(Me.cmbPriority1)
        Me.TabCR_IP.Controls.Add(Me.Label15)
        Me.TabCR_IP.Controls.Add(Me.lblReason8)
        Me.TabCR_IP.Controls.Add(Me.txtReason8)
        Me.TabCR_IP.Controls.Add(Me.txtReason9)
        Me.TabCR_IP.Controls.Add(Me.cmbPriority9)
        Me.TabCR_IP.Controls.Add(Me.cmbPriority8)
        Me.TabCR_IP.Controls.Add(Me.cmbPriority7)
        Me.TabCR_IP.Controls.Add(Me.cmbPriority6)
        Me.TabCR_IP.Controls.Add(Me.cmbPriority5)
        Me.TabCR_IP.Controls.Add(Me.cmbPriority4)
        Me.TabCR_IP.Controls.Add(Me.cmbPriority3)
        Me.TabCR_IP.Controls.Add(Me.cmbPriority2)
        Me.TabCR_IP.Controls.Add(Me.lblReason9)
        Me.TabCR_IP.Controls.Add(Me.txtReason7)
        Me.TabCR_IP.Controls.Add(Me.lblReason7)
        Me.TabCR_IP.Controls.Add(Me.txtReason6)
        Me.TabCR_IP.Controls.Add(Me.lblReason6)
        Me.TabCR_IP.Controls.Add(Me.txtReason5)
        Me.TabCR_IP.Controls.Add(Me.lblReason5)
        Me.TabCR_IP.Controls.Add(Me.txtReason4)
        Me.TabCR_IP.Controls.Add(Me.lblReason4)
        Me.TabCR_IP.Controls.Add(Me.txtReason3)
        Me.TabCR_IP.Controls.Add(Me.lblReason3)
        Me.TabCR_IP.Controls.Add(Me.txtReason2)
        Me.TabCR_IP.Controls.Add(Me.lblReason2)
        Me.TabCR_IP.Controls.Add(Me.txtReason1)
        Me.TabCR_IP.Controls.Add(Me.lblReason1)
        Me.TabCR_IP.Controls.Add(Me.lblPriority)
        Me.TabCR_IP.Controls.Add(Me.lblQ9)
        Me.TabCR_IP.Controls.Add(Me.lblQ8)
        Me.TabCR_IP.Controls.Add(Me.lblQ7)
        Me.TabCR_IP.Controls.Add(Me.lblQ6)
        Me.TabCR_IP.Controls.Add(Me.lblQ5)
        Me.TabCR_IP.Controls.Add(Me.lblQ4)
        Me.TabCR_IP.Controls.Add(Me.lblQ3)
        Me.TabCR_IP.Controls.Add(Me.lblQ2)
        Me.TabCR_IP.Controls.Add(Me.pnlIPApp2)
        Me.TabCR_IP.Controls.Add(Me.lblApp1)
        Me.TabCR_IP.Controls.Add(Me.lblQ1)
        Me.TabCR_IP.Controls.Add(Me.optApp1Q9)
        Me.TabCR_IP.Controls.Add(Me.optApp1Q8)
        Me.TabCR_IP.Controls.Add(Me.optApp1Q7)
        Me.TabCR_IP.Controls.Add(Me.optApp1Q6)
        Me.TabCR_IP.Controls.Add(Me.optApp1Q5)
        Me.TabCR_IP.Controls.Add(Me.optApp1Q4)
        Me.TabCR_IP.Controls.Add(Me.optApp1Q3)
        Me.TabCR_IP.Controls.Add(Me.optApp1Q2)
        Me.TabCR_IP.Controls.Add(Me.optApp1Q1)
        Me.TabCR_IP.Location = New System.Drawing.Point(4, 22)
        Me.TabCR_IP.Name = "TabCR_IP"
        Me.TabCR_IP.Size = New System.Drawing.Size(712, 528)
        Me.TabCR_IP.TabIndex = 7
        Me.TabCR_IP.Text = "Cover Required (IP)"
        Me.TabCR_IP.UseVisualStyleBackColor = True
        '
        'cmbPriority1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority1, Nothing)
        Me.cmbPriority1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority1.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority1.Location = New System.Drawing.Point(633, 32)
        Me.cmbPriority1.Name = "cmbPriority1"
        Me.cmbPriority1.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority1.TabIndex = 20
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(553, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 16)
        Me.Label15.TabIndex = 76
        Me.Label15.Text = "(1 being the most important)"
        '
        'lblReason8
        '
        Me.lblReason8.Location = New System.Drawing.Point(80, 432)
        Me.lblReason8.Name = "lblReason8"
        Me.lblReason8.Size = New System.Drawing.Size(48, 16)
        Me.lblReason8.TabIndex = 63
        Me.lblReason8.Text = "Reason"
        Me.lblReason8.Visible = False
        '
        'txtReason8
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason8, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason8, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason8, Nothing)
        Me.txtReason8.Location = New System.Drawing.Point(152, 432)
        Me.txtReason8.Name = "txtReason8"
        Me.txtReason8.Size = New System.Drawing.Size(312, 20)
        Me.txtReason8.TabIndex = 15
        Me.txtReason8.Visible = False
        '
        'txtReason9
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason9, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason9, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason9, Nothing)
        Me.txtReason9.Location = New System.Drawing.Point(152, 480)
        Me.txtReason9.Name = "txtReason9"
        Me.txtReason9.Size = New System.Drawing.Size(312, 20)
        Me.txtReason9.TabIndex = 17
        Me.txtReason9.Visible = False
        '
        'cmbPriority9
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority9, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority9, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority9, Nothing)
        Me.cmbPriority9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority9.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority9.Location = New System.Drawing.Point(633, 464)
        Me.cmbPriority9.Name = "cmbPriority9"
        Me.cmbPriority9.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority9.TabIndex = 28
        '
        'cmbPriority8
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority8, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority8, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority8, Nothing)
        Me.cmbPriority8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority8.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority8.Location = New System.Drawing.Point(633, 416)
        Me.cmbPriority8.Name = "cmbPriority8"
        Me.cmbPriority8.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority8.TabIndex = 27
        '
        'cmbPriority7
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority7, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority7, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority7, Nothing)
        Me.cmbPriority7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority7.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority7.Location = New System.Drawing.Point(633, 360)
        Me.cmbPriority7.Name = "cmbPriority7"
        Me.cmbPriority7.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority7.TabIndex = 26
        '
        'cmbPriority6
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority6, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority6, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority6, Nothing)
        Me.cmbPriority6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority6.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority6.Location = New System.Drawing.Point(633, 304)
        Me.cmbPriority6.Name = "cmbPriority6"
        Me.cmbPriority6.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority6.TabIndex = 25
        '
        'cmbPriority5
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority5, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority5, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority5, Nothing)
        Me.cmbPriority5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority5.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority5.Location = New System.Drawing.Point(633, 248)
        Me.cmbPriority5.Name = "cmbPriority5"
        Me.cmbPriority5.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority5.TabIndex = 24
        '
        'cmbPriority4
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority4, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority4, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority4, Nothing)
        Me.cmbPriority4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority4.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority4.Location = New System.Drawing.Point(633, 192)
        Me.cmbPriority4.Name = "cmbPriority4"
        Me.cmbPriority4.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority4.TabIndex = 23
        '
        'cmbPriority3
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority3, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority3, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority3, Nothing)
        Me.cmbPriority3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority3.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority3.Location = New System.Drawing.Point(633, 136)
        Me.cmbPriority3.Name = "cmbPriority3"
        Me.cmbPriority3.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority3.TabIndex = 22
        '
        'cmbPriority2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority2, Nothing)
        Me.cmbPriority2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority2.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority2.Location = New System.Drawing.Point(633, 80)
        Me.cmbPriority2.Name = "cmbPriority2"
        Me.cmbPriority2.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority2.TabIndex = 21
        '
        'lblReason9
        '
        Me.lblReason9.Location = New System.Drawing.Point(80, 480)
        Me.lblReason9.Name = "lblReason9"
        Me.lblReason9.Size = New System.Drawing.Size(104, 16)
        Me.lblReason9.TabIndex = 65
        Me.lblReason9.Text = "Reason"
        Me.lblReason9.Visible = False
        '
        'txtReason7
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason7, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason7, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason7, Nothing)
        Me.txtReason7.Location = New System.Drawing.Point(152, 392)
        Me.txtReason7.Name = "txtReason7"
        Me.txtReason7.Size = New System.Drawing.Size(312, 20)
        Me.txtReason7.TabIndex = 13
        Me.txtReason7.Visible = False
        '
        'lblReason7
        '
        Me.lblReason7.Location = New System.Drawing.Point(80, 392)
        Me.lblReason7.Name = "lblReason7"
        Me.lblReason7.Size = New System.Drawing.Size(104, 16)
        Me.lblReason7.TabIndex = 61
        Me.lblReason7.Text = "Reason"
        Me.lblReason7.Visible = False
        '
        'txtReason6
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason6, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason6, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason6, Nothing)
        Me.txtReason6.Location = New System.Drawing.Point(152, 336)
        Me.txtReason6.Name = "txtReason6"
        Me.txtReason6.Size = New System.Drawing.Size(312, 20)
        Me.txtReason6.TabIndex = 11
        Me.txtReason6.Visible = False
        '
        'lblReason6
        '
        Me.lblReason6.Location = New System.Drawing.Point(80, 336)
        Me.lblReason6.Name = "lblReason6"
        Me.lblReason6.Size = New System.Drawing.Size(104, 16)
        Me.lblReason6.TabIndex = 59
        Me.lblReason6.Text = "Reason"
        Me.lblReason6.Visible = False
        '
        'txtReason5
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason5, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason5, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason5, Nothing)
        Me.txtReason5.Location = New System.Drawing.Point(152, 280)
        Me.txtReason5.Name = "txtReason5"
        Me.txtReason5.Size = New System.Drawing.Size(312, 20)
        Me.txtReason5.TabIndex = 9
        Me.txtReason5.Visible = False
        '
        'lblReason5
        '
        Me.lblReason5.Location = New System.Drawing.Point(80, 280)
        Me.lblReason5.Name = "lblReason5"
        Me.lblReason5.Size = New System.Drawing.Size(104, 16)
        Me.lblReason5.TabIndex = 57
        Me.lblReason5.Text = "Reason"
        Me.lblReason5.Visible = False
        '
        'txtReason4
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason4, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason4, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason4, Nothing)
        Me.txtReason4.Location = New System.Drawing.Point(152, 224)
        Me.txtReason4.Name = "txtReason4"
        Me.txtReason4.Size = New System.Drawing.Size(312, 20)
        Me.txtReason4.TabIndex = 7
        Me.txtReason4.Visible = False
        '
        'lblReason4
        '
        Me.lblReason4.Location = New System.Drawing.Point(80, 224)
        Me.lblReason4.Name = "lblReason4"
        Me.lblReason4.Size = New System.Drawing.Size(104, 16)
        Me.lblReason4.TabIndex = 55
        Me.lblReason4.Text = "Reason"
        Me.lblReason4.Visible = False
        '
        'txtReason3
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason3, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason3, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason3, Nothing)
        Me.txtReason3.Location = New System.Drawing.Point(152, 168)
        Me.txtReason3.Name = "txtReason3"
        Me.txtReason3.Size = New System.Drawing.Size(312, 20)
        Me.txtReason3.TabIndex = 5
        Me.txtReason3.Visible = False
        '
        'lblReason3
        '
        Me.lblReason3.Location = New System.Drawing.Point(80, 168)
        Me.lblReason3.Name = "lblReason3"
        Me.lblReason3.Size = New System.Drawing.Size(104, 16)
        Me.lblReason3.TabIndex = 53
        Me.lblReason3.Text = "Reason"
        Me.lblReason3.Visible = False
        '
        'txtReason2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason2, Nothing)
        Me.txtReason2.Location = New System.Drawing.Point(152, 112)
        Me.txtReason2.Name = "txtReason2"
        Me.txtReason2.Size = New System.Drawing.Size(312, 20)
        Me.txtReason2.TabIndex = 3
        Me.txtReason2.Visible = False
        '
        'lblReason2
        '
        Me.lblReason2.Location = New System.Drawing.Point(80, 112)
        Me.lblReason2.Name = "lblReason2"
        Me.lblReason2.Size = New System.Drawing.Size(104, 16)
        Me.lblReason2.TabIndex = 51
        Me.lblReason2.Text = "Reason"
        Me.lblReason2.Visible = False
        '
        'txtReason1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason1, Nothing)
        Me.txtReason1.Location = New System.Drawing.Point(152, 56)
        Me.txtReason1.Name = "txtReason1"
        Me.txtReason1.Size = New System.Drawing.Size(312, 20)
        Me.txtReason1.TabIndex = 1
        Me.txtReason1.Visible = False
        '
        'lblReason1
        '
        Me.lblReason1.Location = New System.Drawing.Point(80, 56)
        Me.lblReason1.Name = "lblReason1"
        Me.lblReason1.Size = New System.Drawing.Size(104, 16)
        Me.lblReason1.TabIndex = 49
        Me.lblReason1.Text = "Reason"
        Me.lblReason1.Visible = False
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(633, 0)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(40, 16)
        Me.lblPriority.TabIndex = 19
        Me.lblPriority.Text = "Priority"
        '
        'lblQ9
        '
        Me.lblQ9.Location = New System.Drawing.Point(24, 464)
        Me.lblQ9.Name = "lblQ9"
        Me.lblQ9.Size = New System.Drawing.Size(328, 16)
        Me.lblQ9.TabIndex = 44
        Me.lblQ9.Text = "Do you wish to have a medical plan should you be hospitalised?"
        '
        'lblQ8
        '
        Me.lblQ8.Location = New System.Drawing.Point(24, 416)
        Me.lblQ8.Name = "lblQ8"
        Me.lblQ8.Size = New System.Drawing.Size(336, 16)
        Me.lblQ8.TabIndex = 43
        Me.lblQ8.Text = "Do you wish to have Contingency Critical Illness Cover? (£20,000)"
        '
        'lblQ7
        '
        Me.lblQ7.Location = New System.Drawing.Point(24, 360)
        Me.lblQ7.Name = "lblQ7"
        Me.lblQ7.Size = New System.Drawing.Size(328, 32)
        Me.lblQ7.TabIndex = 42
        Me.lblQ7.Text = "If you are unable to work due to a long-term illness, do you wish to provide cove" & _
            "r for household expenses?"
        '
        'lblQ6
        '
        Me.lblQ6.Location = New System.Drawing.Point(24, 304)
        Me.lblQ6.Name = "lblQ6"
        Me.lblQ6.Size = New System.Drawing.Size(328, 32)
        Me.lblQ6.TabIndex = 40
        Me.lblQ6.Text = "If you are made redundant, do you wish to provide an income to cover the mortgage" & _
            " payments?"
        '
        'lblQ5
        '
        Me.lblQ5.Location = New System.Drawing.Point(24, 248)
        Me.lblQ5.Name = "lblQ5"
        Me.lblQ5.Size = New System.Drawing.Size(328, 32)
        Me.lblQ5.TabIndex = 38
        Me.lblQ5.Text = "If you are unable to work due to a long-term illness, do you wish to provide cove" & _
            "r for your mortgage payments?"
        '
        'lblQ4
        '
        Me.lblQ4.Location = New System.Drawing.Point(24, 192)
        Me.lblQ4.Name = "lblQ4"
        Me.lblQ4.Size = New System.Drawing.Size(328, 32)
        Me.lblQ4.TabIndex = 36
        Me.lblQ4.Text = "If you become critically illl, do you wish to provide cover for your mortgage?"
        '
        'lblQ3
        '
        Me.lblQ3.Location = New System.Drawing.Point(24, 136)
        Me.lblQ3.Name = "lblQ3"
        Me.lblQ3.Size = New System.Drawing.Size(328, 32)
        Me.lblQ3.TabIndex = 34
        Me.lblQ3.Text = "If you die, do you want to provide a continuing income to the adult dependants?"
        '
        'lblQ2
        '
        Me.lblQ2.Location = New System.Drawing.Point(24, 80)
        Me.lblQ2.Name = "lblQ2"
        Me.lblQ2.Size = New System.Drawing.Size(328, 32)
        Me.lblQ2.TabIndex = 32
        Me.lblQ2.Text = "If you die, do you want to provide a continuing income to the child dependants?"
        '
        'pnlIPApp2
        '
        Me.pnlIPApp2.Controls.Add(Me.optApp2Q9)
        Me.pnlIPApp2.Controls.Add(Me.optApp2Q8)
        Me.pnlIPApp2.Controls.Add(Me.optApp2Q7)
        Me.pnlIPApp2.Controls.Add(Me.optApp2Q6)
        Me.pnlIPApp2.Controls.Add(Me.optApp2Q5)
        Me.pnlIPApp2.Controls.Add(Me.optApp2Q4)
        Me.pnlIPApp2.Controls.Add(Me.optApp2Q3)
        Me.pnlIPApp2.Controls.Add(Me.optApp2Q2)
        Me.pnlIPApp2.Controls.Add(Me.lblApp2)
        Me.pnlIPApp2.Controls.Add(Me.optApp2Q1)
        Me.pnlIPApp2.Location = New System.Drawing.Point(487, 0)
        Me.pnlIPApp2.Name = "pnlIPApp2"
        Me.pnlIPApp2.Size = New System.Drawing.Size(130, 520)
        Me.pnlIPApp2.TabIndex = 18
        '
        'optApp2Q9
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q9, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q9.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q9, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q9, Nothing)
        Me.optApp2Q9.Location = New System.Drawing.Point(16, 464)
        Me.optApp2Q9.Name = "optApp2Q9"
        Me.optApp2Q9.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q9.TabIndex = 8
        '
        'optApp2Q8
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q8, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q8.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q8, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q8, Nothing)
        Me.optApp2Q8.Location = New System.Drawing.Point(16, 416)
        Me.optApp2Q8.Name = "optApp2Q8"
        Me.optApp2Q8.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q8.TabIndex = 7
        '
        'optApp2Q7
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q7, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q7.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q7, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q7, Nothing)
        Me.optApp2Q7.Location = New System.Drawing.Point(16, 360)
        Me.optApp2Q7.Name = "optApp2Q7"
        Me.optApp2Q7.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q7.TabIndex = 6
        '
        'optApp2Q6
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q6, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q6.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q6, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q6, Nothing)
        Me.optApp2Q6.Location = New System.Drawing.Point(16, 304)
        Me.optApp2Q6.Name = "optApp2Q6"
        Me.optApp2Q6.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q6.TabIndex = 5
        '
        'optApp2Q5
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q5, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q5.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q5, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q5, Nothing)
        Me.optApp2Q5.Location = New System.Drawing.Point(16, 248)
        Me.optApp2Q5.Name = "optApp2Q5"
        Me.optApp2Q5.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q5.TabIndex = 4
        '
        'optApp2Q4
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q4, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q4.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q4, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q4, Nothing)
        Me.optApp2Q4.Location = New System.Drawing.Point(16, 192)
        Me.optApp2Q4.Name = "optApp2Q4"
        Me.optApp2Q4.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q4.TabIndex = 3
        '
        'optApp2Q3
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q3, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q3.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q3, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q3, Nothing)
        Me.optApp2Q3.Location = New System.Drawing.Point(16, 136)
        Me.optApp2Q3.Name = "optApp2Q3"
        Me.optApp2Q3.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q3.TabIndex = 2
        '
        'optApp2Q2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q2, Nothing)
        Me.optApp2Q2.Location = New System.Drawing.Point(16, 80)
        Me.optApp2Q2.Name = "optApp2Q2"
        Me.optApp2Q2.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q2.TabIndex = 1
        '
        'lblApp2
        '
        Me.lblApp2.Location = New System.Drawing.Point(16, 0)
        Me.lblApp2.Name = "lblApp2"
        Me.lblApp2.Size = New System.Drawing.Size(80, 16)
        Me.lblApp2.TabIndex = 17
        Me.lblApp2.Text = "Applicant 2"
        '
        'optApp2Q1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q1, Nothing)
        Me.optApp2Q1.Location = New System.Drawing.Point(16, 32)
        Me.optApp2Q1.Name = "optApp2Q1"
        Me.optApp2Q1.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q1.TabIndex = 0
        '
        'lblApp1
        '
        Me.lblApp1.Location = New System.Drawing.Point(352, 0)
        Me.lblApp1.Name = "lblApp1"
        Me.lblApp1.Size = New System.Drawing.Size(80, 16)
        Me.lblApp1.TabIndex = 30
        Me.lblApp1.Text = "Applicant 1"
        '
        'lblQ1
        '
        Me.lblQ1.Location = New System.Drawing.Point(24, 32)
        Me.lblQ1.Name = "lblQ1"
        Me.lblQ1.Size = New System.Drawing.Size(328, 16)
        Me.lblQ1.TabIndex = 28
        Me.lblQ1.Text = "If you die, do you want to provide cover for your mortgage?"
        '
        'optApp1Q9
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q9, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q9.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q9, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q9, Nothing)
        Me.optApp1Q9.Location = New System.Drawing.Point(360, 464)
        Me.optApp1Q9.Name = "optApp1Q9"
        Me.optApp1Q9.Size = New System.Drawing.Size(96, 16)
        Me.optApp1Q9.TabIndex = 16
        '
        'optApp1Q8
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q8, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q8.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q8, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q8, Nothing)
        Me.optApp1Q8.Location = New System.Drawing.Point(360, 416)
        Me.optApp1Q8.Name = "optApp1Q8"
        Me.optApp1Q8.Size = New System.Drawing.Size(96, 16)
        Me.optApp1Q8.TabIndex = 14
        '
        'optApp1Q7
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q7, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q7.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q7, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q7, Nothing)
        Me.optApp1Q7.Location = New System.Drawing.Point(360, 360)
        Me.optApp1Q7.Name = "optApp1Q7"
        Me.optApp1Q7.Size = New System.Drawing.Size(96, 24)
        Me.optApp1Q7.TabIndex = 12
        '
        'optApp1Q6
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q6, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q6.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q6, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q6, Nothing)
        Me.optApp1Q6.Location = New System.Drawing.Point(360, 304)
        Me.optApp1Q6.Name = "optApp1Q6"
        Me.optApp1Q6.Size = New System.Drawing.Size(96, 24)
        Me.optApp1Q6.TabIndex = 10
        '
        'optApp1Q5
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q5, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q5.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q5, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q5, Nothing)
        Me.optApp1Q5.Location = New System.Drawing.Point(360, 248)
        Me.optApp1Q5.Name = "optApp1Q5"
        Me.optApp1Q5.Size = New System.Drawing.Size(96, 24)
        Me.optApp1Q5.TabIndex = 8
        '
        'optApp1Q4
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q4, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q4.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q4, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q4, Nothing)
        Me.optApp1Q4.Location = New System.Drawing.Point(360, 192)
        Me.optApp1Q4.Name = "optApp1Q4"
        Me.optApp1Q4.Size = New System.Drawing.Size(96, 24)
        Me.optApp1Q4.TabIndex = 6
        '
        'optApp1Q3
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q3, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q3.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q3, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q3, Nothing)
        Me.optApp1Q3.Location = New System.Drawing.Point(360, 136)
        Me.optApp1Q3.Name = "optApp1Q3"
        Me.optApp1Q3.Size = New System.Drawing.Size(96, 24)
        Me.optApp1Q3.TabIndex = 4
        '
        'optApp1Q2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q2, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q2, Nothing)
        Me.optApp1Q2.Location = New System.Drawing.Point(360, 80)
        Me.optApp1Q2.Name = "optApp1Q2"
        Me.optApp1Q2.Size = New System.Drawing.Size(96, 24)
        Me.optApp1Q2.TabIndex = 2
        '
        'optApp1Q1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q1, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q1, Nothing)
        Me.optApp1Q1.Location = New System.Drawing.Point(360, 32)
        Me.optApp1Q1.Name = "optApp1Q1"
        Me.optApp1Q1.Size = New System.Drawing.Size(96, 16)
        Me.optApp1Q1.TabIndex = 0
        '
        'TabPMI
        '
        Me.TabPMI.Controls.Add(Me.Pmi1)
        Me.TabPMI.Location = New System.Drawing.Point(4, 22)
        Me.TabPMI.Name = "TabPMI"
        Me.TabPMI.Size = New System.Drawing.Size(712, 528)
        Me.TabPMI.TabIndex = 5
        Me.TabPMI.Text = "PMI"
        Me.TabPMI.UseVisualStyleBackColor = True
        '
        'Pmi1
        '
        Me.Pmi1.Location = New System.Drawing.Point(24, 16)
        Me.Pmi1.Name = "Pmi1"
        Me.Pmi1.Size = New System.Drawing.Size(560, 320)
        Me.Pmi1.TabIndex = 0
        '
        'TabPHI
        '
        Me.TabPHI.Controls.Add(Me.ButtonIncomeProtectionQuote)
        Me.TabPHI.Controls.Add(Me.Phi1)
        Me.TabPHI.Location = New System.Drawing.Point(4, 22)
        Me.TabPHI.Name = "TabPHI"
        Me.TabPHI.Size = New System.Drawing.Size(712, 528)
        Me.TabPHI.TabIndex = 4
        Me.TabPHI.Text = "PHI"
        Me.TabPHI.UseVisualStyleBackColor = True
        '
        'ButtonIncomeProtectionQuote
        '
        Me.ButtonIncomeProtectionQuote.Location = New System.Drawing.Point(16, 379)
        Me.ButtonIncomeProtectionQuote.Name = "ButtonIncomeProtectionQuote"
        Me.ButtonIncomeProtectionQuote.Size = New System.Drawing.Size(75, 23)
        Me.ButtonIncomeProtectionQuote.TabIndex = 1
        Me.ButtonIncomeProtectionQuote.Text = "Quote"
        Me.ButtonIncomeProtectionQuote.UseVisualStyleBackColor = True
        '
        'Phi1
        '
        Me.Phi1.Location = New System.Drawing.Point(16, 16)
        Me.Phi1.Name = "Phi1"
        Me.Phi1.Size = New System.Drawing.Size(632, 408)
        Me.Phi1.TabIndex = 0
        '
        'TabCIC
        '
        Me.TabCIC.Controls.Add(Me.ButtonCriticalIllnessQuote)
        Me.TabCIC.Controls.Add(Me.PanelCICcrap)
        Me.TabCIC.Controls.Add(Me.matMaterialFactsCIC)
        Me.TabCIC.Controls.Add(Me.CICcover)
        Me.TabCIC.Location = New System.Drawing.Point(4, 22)
        Me.TabCIC.Name = "TabCIC"
        Me.TabCIC.Size = New System.Drawing.Size(712, 528)
        Me.TabCIC.TabIndex = 2
        Me.TabCIC.Text = "Critical Illness"
        Me.TabCIC.UseVisualStyleBackColor = True
        '
        'ButtonCriticalIllnessQuote
        '
        Me.ButtonCriticalIllnessQuote.Location = New System.Drawing.Point(16, 444)
        Me.ButtonCriticalIllnessQuote.Name = "ButtonCriticalIllnessQuote"
        Me.ButtonCriticalIllnessQuote.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCriticalIllnessQuote.TabIndex = 3
        Me.ButtonCriticalIllnessQuote.Text = "Quote"
        Me.ButtonCriticalIllnessQuote.UseVisualStyleBackColor = True
        '
        'PanelCICcrap
        '
        Me.PanelCICcrap.Controls.Add(Me.optCICchildren)
        Me.PanelCICcrap.Controls.Add(Me.optExtBenefits)
        Me.PanelCICcrap.Controls.Add(Me.optLimitedBenefits)
        Me.PanelCICcrap.Controls.Add(Me.lblCICChildren)
        Me.PanelCICcrap.Controls.Add(Me.Label26)
        Me.PanelCICcrap.Controls.Add(Me.lblCICLtmBen)
        Me.PanelCICcrap.Controls.Add(Me.optCICPermDis)
        Me.PanelCICcrap.Controls.Add(Me.Label29)
        Me.PanelCICcrap.Controls.Add(Me.optCICBuyBack)
        Me.PanelCICcrap.Controls.Add(Me.lblCICBuyBack)
        Me.PanelCICcrap.Location = New System.Drawing.Point(16, 296)
        Me.PanelCICcrap.Name = "PanelCICcrap"
        Me.PanelCICcrap.Size = New System.Drawing.Size(624, 88)
        Me.PanelCICcrap.TabIndex = 1
        '
        'optCICchildren
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCICchildren, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCICchildren.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCICchildren, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optCICchildren, Nothing)
        Me.optCICchildren.Location = New System.Drawing.Point(496, 48)
        Me.optCICchildren.Name = "optCICchildren"
        Me.optCICchildren.Size = New System.Drawing.Size(96, 16)
        Me.optCICchildren.TabIndex = 3
        '
        'optExtBenefits
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optExtBenefits, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optExtBenefits.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optExtBenefits, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optExtBenefits, Nothing)
        Me.optExtBenefits.Location = New System.Drawing.Point(288, 24)
        Me.optExtBenefits.Name = "optExtBenefits"
        Me.optExtBenefits.Size = New System.Drawing.Size(96, 16)
        Me.optExtBenefits.TabIndex = 1
        '
        'optLimitedBenefits
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optLimitedBenefits, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optLimitedBenefits.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optLimitedBenefits, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optLimitedBenefits, Nothing)
        Me.optLimitedBenefits.Location = New System.Drawing.Point(288, 0)
        Me.optLimitedBenefits.Name = "optLimitedBenefits"
        Me.optLimitedBenefits.Size = New System.Drawing.Size(96, 16)
        Me.optLimitedBenefits.TabIndex = 0
        '
        'lblCICChildren
        '
        Me.lblCICChildren.Location = New System.Drawing.Point(328, 48)
        Me.lblCICChildren.Name = "lblCICChildren"
        Me.lblCICChildren.Size = New System.Drawing.Size(192, 16)
        Me.lblCICChildren.TabIndex = 42
        Me.lblCICChildren.Text = "Are children CI benefits required?"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(0, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(312, 16)
        Me.Label26.TabIndex = 41
        Me.Label26.Text = "Do you require Extended Benefits (core plus definitions)?"
        '
        'lblCICLtmBen
        '
        Me.lblCICLtmBen.Location = New System.Drawing.Point(0, 0)
        Me.lblCICLtmBen.Name = "lblCICLtmBen"
        Me.lblCICLtmBen.Size = New System.Drawing.Size(280, 16)
        Me.lblCICLtmBen.TabIndex = 40
        Me.lblCICLtmBen.Text = "Do you require Limited Benefits (core only definitions)?"
        '
        'optCICPermDis
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCICPermDis, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCICPermDis.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCICPermDis, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optCICPermDis, Nothing)
        Me.optCICPermDis.Location = New System.Drawing.Point(216, 72)
        Me.optCICPermDis.Name = "optCICPermDis"
        Me.optCICPermDis.Size = New System.Drawing.Size(96, 16)
        Me.optCICPermDis.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(0, 72)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(232, 16)
        Me.Label29.TabIndex = 48
        Me.Label29.Text = "Do you require Permanent total disability?"
        '
        'optCICBuyBack
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCICBuyBack, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCICBuyBack.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCICBuyBack, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optCICBuyBack, Nothing)
        Me.optCICBuyBack.Location = New System.Drawing.Point(200, 48)
        Me.optCICBuyBack.Name = "optCICBuyBack"
        Me.optCICBuyBack.Size = New System.Drawing.Size(96, 16)
        Me.optCICBuyBack.TabIndex = 2
        '
        'lblCICBuyBack
        '
        Me.lblCICBuyBack.Location = New System.Drawing.Point(0, 48)
        Me.lblCICBuyBack.Name = "lblCICBuyBack"
        Me.lblCICBuyBack.Size = New System.Drawing.Size(176, 16)
        Me.lblCICBuyBack.TabIndex = 46
        Me.lblCICBuyBack.Text = "Do you require a buy back option?"
        '
        'matMaterialFactsCIC
        '
        Me.matMaterialFactsCIC.Location = New System.Drawing.Point(16, 392)
        Me.matMaterialFactsCIC.Name = "matMaterialFactsCIC"
        Me.matMaterialFactsCIC.Size = New System.Drawing.Size(537, 32)
        Me.matMaterialFactsCIC.TabIndex = 2
        '
        'CICcover
        '
        Me.CICcover.Location = New System.Drawing.Point(16, 8)
        Me.CICcover.Name = "CICcover"
        Me.CICcover.Size = New System.Drawing.Size(537, 288)
        Me.CICcover.TabIndex = 0
        '
        'TabMPPI
        '
        Me.TabMPPI.BackColor = System.Drawing.Color.Transparent
        Me.TabMPPI.Controls.Add(Me.Asu2)
        Me.TabMPPI.Location = New System.Drawing.Point(4, 22)
        Me.TabMPPI.Name = "TabMPPI"
        Me.TabMPPI.Size = New System.Drawing.Size(712, 528)
        Me.TabMPPI.TabIndex = 9
        Me.TabMPPI.Text = "MPPI"
        Me.TabMPPI.UseVisualStyleBackColor = True
        '
        'Asu2
        '
        Me.Asu2.Location = New System.Drawing.Point(24, -176)
        Me.Asu2.Name = "Asu2"
        Me.Asu2.Size = New System.Drawing.Size(592, 408)
        Me.Asu2.TabIndex = 5
        '
        'TabCR_GI
        '
        Me.TabCR_GI.Controls.Add(Me.txtReason10)
        Me.TabCR_GI.Controls.Add(Me.txtReason11)
        Me.TabCR_GI.Controls.Add(Me.txtReason12)
        Me.TabCR_GI.Controls.Add(Me.lblExplanatory2)
        Me.TabCR_GI.Controls.Add(Me.lblExplanatory)
        Me.TabCR_GI.Controls.Add(Me.cmbPriority12)
        Me.TabCR_GI.Controls.Add(Me.cmbPriority11)
        Me.TabCR_GI.Controls.Add(Me.cmbPriority10)
        Me.TabCR_GI.Controls.Add(Me.lblReason12)
        Me.TabCR_GI.Controls.Add(Me.lblReason11)
        Me.TabCR_GI.Controls.Add(Me.lblReason10)
        Me.TabCR_GI.Controls.Add(Me.Label19)
        Me.TabCR_GI.Controls.Add(Me.pnlGIApp2)
        Me.TabCR_GI.Controls.Add(Me.lblApp11)
        Me.TabCR_GI.Controls.Add(Me.lblQ10)
        Me.TabCR_GI.Controls.Add(Me.lblQ11)
        Me.TabCR_GI.Controls.Add(Me.lblQ12)
        Me.TabCR_GI.Controls.Add(Me.optApp1Q12)
        Me.TabCR_GI.Controls.Add(Me.optApp1Q11)
        Me.TabCR_GI.Controls.Add(Me.optApp1Q10)
        Me.TabCR_GI.Location = New System.Drawing.Point(4, 22)
        Me.TabCR_GI.Name = "TabCR_GI"
        Me.TabCR_GI.Size = New System.Drawing.Size(712, 528)
        Me.TabCR_GI.TabIndex = 8
        Me.TabCR_GI.Text = "Cover Required (GI)"
        Me.TabCR_GI.UseVisualStyleBackColor = True
        '
        'txtReason10
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason10, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason10, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason10, Nothing)
        Me.txtReason10.Location = New System.Drawing.Point(144, 80)
        Me.txtReason10.Name = "txtReason10"
        Me.txtReason10.Size = New System.Drawing.Size(312, 20)
        Me.txtReason10.TabIndex = 1
        Me.txtReason10.Visible = False
        '
        'txtReason11
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason11, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason11, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason11, Nothing)
        Me.txtReason11.Location = New System.Drawing.Point(144, 136)
        Me.txtReason11.Name = "txtReason11"
        Me.txtReason11.Size = New System.Drawing.Size(312, 20)
        Me.txtReason11.TabIndex = 3
        Me.txtReason11.Visible = False
        '
        'txtReason12
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtReason12, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.txtReason12, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.txtReason12, Nothing)
        Me.txtReason12.Location = New System.Drawing.Point(144, 192)
        Me.txtReason12.Name = "txtReason12"
        Me.txtReason12.Size = New System.Drawing.Size(312, 20)
        Me.txtReason12.TabIndex = 5
        Me.txtReason12.Visible = False
        '
        'lblExplanatory2
        '
        Me.lblExplanatory2.Location = New System.Drawing.Point(16, 288)
        Me.lblExplanatory2.Name = "lblExplanatory2"
        Me.lblExplanatory2.Size = New System.Drawing.Size(616, 24)
        Me.lblExplanatory2.TabIndex = 119
        Me.lblExplanatory2.Text = "I have explained that if mortgage payments are not maintained in full and on time" & _
            ", this may affect any future claims."
        '
        'lblExplanatory
        '
        Me.lblExplanatory.Location = New System.Drawing.Point(16, 248)
        Me.lblExplanatory.Name = "lblExplanatory"
        Me.lblExplanatory.Size = New System.Drawing.Size(632, 40)
        Me.lblExplanatory.TabIndex = 118
        Me.lblExplanatory.Text = "I have explained some lenders may charge an administration fee to the client shou" & _
            "ld they wish to arrange the buildings insurance through an outside agency."
        '
        'cmbPriority12
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority12, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority12, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority12, Nothing)
        Me.cmbPriority12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority12.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority12.Location = New System.Drawing.Point(626, 171)
        Me.cmbPriority12.Name = "cmbPriority12"
        Me.cmbPriority12.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority12.TabIndex = 9
        '
        'cmbPriority11
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority11, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority11, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority11, Nothing)
        Me.cmbPriority11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority11.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority11.Location = New System.Drawing.Point(626, 115)
        Me.cmbPriority11.Name = "cmbPriority11"
        Me.cmbPriority11.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority11.TabIndex = 8
        '
        'cmbPriority10
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cmbPriority10, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cmbPriority10, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cmbPriority10, Nothing)
        Me.cmbPriority10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority10.Items.AddRange(New Object() {"", "1", "2", "3"})
        Me.cmbPriority10.Location = New System.Drawing.Point(626, 59)
        Me.cmbPriority10.Name = "cmbPriority10"
        Me.cmbPriority10.Size = New System.Drawing.Size(48, 21)
        Me.cmbPriority10.TabIndex = 7
        '
        'lblReason12
        '
        Me.lblReason12.Location = New System.Drawing.Point(72, 192)
        Me.lblReason12.Name = "lblReason12"
        Me.lblReason12.Size = New System.Drawing.Size(104, 16)
        Me.lblReason12.TabIndex = 101
        Me.lblReason12.Text = "Reason"
        Me.lblReason12.Visible = False
        '
        'lblReason11
        '
        Me.lblReason11.Location = New System.Drawing.Point(72, 136)
        Me.lblReason11.Name = "lblReason11"
        Me.lblReason11.Size = New System.Drawing.Size(104, 16)
        Me.lblReason11.TabIndex = 99
        Me.lblReason11.Text = "Reason"
        Me.lblReason11.Visible = False
        '
        'lblReason10
        '
        Me.lblReason10.Location = New System.Drawing.Point(72, 80)
        Me.lblReason10.Name = "lblReason10"
        Me.lblReason10.Size = New System.Drawing.Size(104, 16)
        Me.lblReason10.TabIndex = 97
        Me.lblReason10.Text = "Reason"
        Me.lblReason10.Visible = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(626, 27)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 16)
        Me.Label19.TabIndex = 96
        Me.Label19.Text = "Priority"
        '
        'pnlGIApp2
        '
        Me.pnlGIApp2.Controls.Add(Me.optApp2Q12)
        Me.pnlGIApp2.Controls.Add(Me.optApp2Q11)
        Me.pnlGIApp2.Controls.Add(Me.Label32)
        Me.pnlGIApp2.Controls.Add(Me.optApp2Q10)
        Me.pnlGIApp2.Location = New System.Drawing.Point(482, 19)
        Me.pnlGIApp2.Name = "pnlGIApp2"
        Me.pnlGIApp2.Size = New System.Drawing.Size(130, 189)
        Me.pnlGIApp2.TabIndex = 6
        '
        'optApp2Q12
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q12, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q12.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q12, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q12, Nothing)
        Me.optApp2Q12.Location = New System.Drawing.Point(16, 152)
        Me.optApp2Q12.Name = "optApp2Q12"
        Me.optApp2Q12.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q12.TabIndex = 2
        '
        'optApp2Q11
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q11, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q11.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q11, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q11, Nothing)
        Me.optApp2Q11.Location = New System.Drawing.Point(16, 96)
        Me.optApp2Q11.Name = "optApp2Q11"
        Me.optApp2Q11.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q11.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(24, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 16)
        Me.Label32.TabIndex = 17
        Me.Label32.Text = "Applicant 2"
        '
        'optApp2Q10
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp2Q10, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp2Q10.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp2Q10, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp2Q10, Nothing)
        Me.optApp2Q10.Location = New System.Drawing.Point(16, 40)
        Me.optApp2Q10.Name = "optApp2Q10"
        Me.optApp2Q10.Size = New System.Drawing.Size(96, 24)
        Me.optApp2Q10.TabIndex = 0
        '
        'lblApp11
        '
        Me.lblApp11.Location = New System.Drawing.Point(360, 27)
        Me.lblApp11.Name = "lblApp11"
        Me.lblApp11.Size = New System.Drawing.Size(80, 16)
        Me.lblApp11.TabIndex = 78
        Me.lblApp11.Text = "Applicant 1"
        '
        'lblQ10
        '
        Me.lblQ10.BackColor = System.Drawing.Color.Transparent
        Me.lblQ10.Location = New System.Drawing.Point(16, 59)
        Me.lblQ10.Name = "lblQ10"
        Me.lblQ10.Size = New System.Drawing.Size(200, 21)
        Me.lblQ10.TabIndex = 76
        Me.lblQ10.Text = "Do you wish to protect your buildings?"
        '
        'lblQ11
        '
        Me.lblQ11.BackColor = System.Drawing.Color.Transparent
        Me.lblQ11.Location = New System.Drawing.Point(16, 115)
        Me.lblQ11.Name = "lblQ11"
        Me.lblQ11.Size = New System.Drawing.Size(200, 21)
        Me.lblQ11.TabIndex = 80
        Me.lblQ11.Text = "Do you wish to protect your contents?"
        '
        'lblQ12
        '
        Me.lblQ12.BackColor = System.Drawing.Color.Transparent
        Me.lblQ12.Location = New System.Drawing.Point(16, 171)
        Me.lblQ12.Name = "lblQ12"
        Me.lblQ12.Size = New System.Drawing.Size(256, 21)
        Me.lblQ12.TabIndex = 82
        Me.lblQ12.Text = "Do you wish to protect your mortgage payments?"
        '
        'optApp1Q12
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q12, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q12.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q12, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q12, Nothing)
        Me.optApp1Q12.Location = New System.Drawing.Point(352, 171)
        Me.optApp1Q12.Name = "optApp1Q12"
        Me.optApp1Q12.Size = New System.Drawing.Size(96, 21)
        Me.optApp1Q12.TabIndex = 4
        '
        'optApp1Q11
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q11, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q11.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q11, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q11, Nothing)
        Me.optApp1Q11.Location = New System.Drawing.Point(352, 115)
        Me.optApp1Q11.Name = "optApp1Q11"
        Me.optApp1Q11.Size = New System.Drawing.Size(96, 21)
        Me.optApp1Q11.TabIndex = 2
        '
        'optApp1Q10
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optApp1Q10, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optApp1Q10.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optApp1Q10, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optApp1Q10, Nothing)
        Me.optApp1Q10.Location = New System.Drawing.Point(352, 59)
        Me.optApp1Q10.Name = "optApp1Q10"
        Me.optApp1Q10.Size = New System.Drawing.Size(96, 21)
        Me.optApp1Q10.TabIndex = 0
        '
        'TabLife
        '
        Me.TabLife.Controls.Add(Me.CombineCIOptionYesNo)
        Me.TabLife.Controls.Add(Me.CombineCILabel)
        Me.TabLife.Controls.Add(Me.ButtonLifeQuote)
        Me.TabLife.Controls.Add(Me.cboLifeDeath)
        Me.TabLife.Controls.Add(Me.Label17)
        Me.TabLife.Controls.Add(Me.Label8)
        Me.TabLife.Controls.Add(Me.matMaterialFactsLife)
        Me.TabLife.Controls.Add(Me.optLifeTrust)
        Me.TabLife.Controls.Add(Me.LifeCover1)
        Me.TabLife.Location = New System.Drawing.Point(4, 22)
        Me.TabLife.Name = "TabLife"
        Me.TabLife.Size = New System.Drawing.Size(712, 528)
        Me.TabLife.TabIndex = 1
        Me.TabLife.Text = "Life Protection/Term  "
        Me.TabLife.UseVisualStyleBackColor = True
        '
        'CombineCIOptionYesNo
        '
        Me.MandatoryExtender.SetAlertStyle(Me.CombineCIOptionYesNo, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.CombineCIOptionYesNo.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.CombineCIOptionYesNo, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.CombineCIOptionYesNo, Nothing)
        Me.CombineCIOptionYesNo.Location = New System.Drawing.Point(232, 300)
        Me.CombineCIOptionYesNo.Name = "CombineCIOptionYesNo"
        Me.CombineCIOptionYesNo.Size = New System.Drawing.Size(96, 16)
        Me.CombineCIOptionYesNo.TabIndex = 1
        '
        'CombineCILabel
        '
        Me.CombineCILabel.AutoSize = True
        Me.CombineCILabel.Location = New System.Drawing.Point(16, 303)
        Me.CombineCILabel.Name = "CombineCILabel"
        Me.CombineCILabel.Size = New System.Drawing.Size(151, 13)
        Me.CombineCILabel.TabIndex = 89
        Me.CombineCILabel.Text = "Combine Critical Illness Cover?"
        Me.CombineCILabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonLifeQuote
        '
        Me.ButtonLifeQuote.Location = New System.Drawing.Point(16, 450)
        Me.ButtonLifeQuote.Name = "ButtonLifeQuote"
        Me.ButtonLifeQuote.Size = New System.Drawing.Size(100, 23)
        Me.ButtonLifeQuote.TabIndex = 5
        Me.ButtonLifeQuote.Text = "Quote"
        Me.ButtonLifeQuote.UseVisualStyleBackColor = True
        '
        'cboLifeDeath
        '
        Me.MandatoryExtender.SetAlertStyle(Me.cboLifeDeath, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender.SetClients(Me.cboLifeDeath, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.cboLifeDeath, Nothing)
        Me.cboLifeDeath.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLifeDeath.Items.AddRange(New Object() {"First Death", "Last Death"})
        Me.cboLifeDeath.Location = New System.Drawing.Point(174, 333)
        Me.cboLifeDeath.Name = "cboLifeDeath"
        Me.cboLifeDeath.Size = New System.Drawing.Size(112, 21)
        Me.cboLifeDeath.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(16, 336)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(216, 16)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Protection required for?"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 361)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(313, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Do you require the contract to be assigned or written under trust?"
        '
        'matMaterialFactsLife
        '
        Me.matMaterialFactsLife.Location = New System.Drawing.Point(16, 386)
        Me.matMaterialFactsLife.Name = "matMaterialFactsLife"
        Me.matMaterialFactsLife.Size = New System.Drawing.Size(533, 32)
        Me.matMaterialFactsLife.TabIndex = 4
        '
        'optLifeTrust
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optLifeTrust, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optLifeTrust.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optLifeTrust, crmDBA.SystemInfo.UserSettings.eCDversion.Standard)
        Me.MandatoryExtender.SetContainer(Me.optLifeTrust, Nothing)
        Me.optLifeTrust.Location = New System.Drawing.Point(353, 361)
        Me.optLifeTrust.Name = "optLifeTrust"
        Me.optLifeTrust.Size = New System.Drawing.Size(101, 16)
        Me.optLifeTrust.TabIndex = 3
        '
        'LifeCover1
        '
        Me.LifeCover1.Location = New System.Drawing.Point(16, 10)
        Me.LifeCover1.Name = "LifeCover1"
        Me.LifeCover1.Size = New System.Drawing.Size(512, 288)
        Me.LifeCover1.TabIndex = 0
        '
        'TabLifeSesame
        '
        Me.TabLifeSesame.Controls.Add(Me.LifeTerm)
        Me.TabLifeSesame.Location = New System.Drawing.Point(4, 22)
        Me.TabLifeSesame.Name = "TabLifeSesame"
        Me.TabLifeSesame.Size = New System.Drawing.Size(712, 528)
        Me.TabLifeSesame.TabIndex = 10
        Me.TabLifeSesame.Text = "Life Protection/Term  "
        Me.TabLifeSesame.UseVisualStyleBackColor = True
        '
        'LifeTerm
        '
        Me.LifeTerm.Controller = Nothing
        Me.LifeTerm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LifeTerm.Location = New System.Drawing.Point(0, 0)
        Me.LifeTerm.Name = "LifeTerm"
        Me.LifeTerm.Size = New System.Drawing.Size(712, 528)
        Me.LifeTerm.TabIndex = 0
        '
        'TabCICSesame
        '
        Me.TabCICSesame.Controls.Add(Me.CriticalIllness)
        Me.TabCICSesame.Location = New System.Drawing.Point(4, 22)
        Me.TabCICSesame.Name = "TabCICSesame"
        Me.TabCICSesame.Size = New System.Drawing.Size(712, 528)
        Me.TabCICSesame.TabIndex = 11
        Me.TabCICSesame.Text = "Critical Illness"
        Me.TabCICSesame.UseVisualStyleBackColor = True
        '
        'CriticalIllness
        '
        Me.CriticalIllness.Location = New System.Drawing.Point(0, 4)
        Me.CriticalIllness.Name = "CriticalIllness"
        Me.CriticalIllness.Size = New System.Drawing.Size(716, 771)
        Me.CriticalIllness.TabIndex = 0
        '
        'TabPHISesame
        '
        Me.TabPHISesame.Controls.Add(Me.IncomeProtection)
        Me.TabPHISesame.Location = New System.Drawing.Point(4, 22)
        Me.TabPHISesame.Name = "TabPHISesame"
        Me.TabPHISesame.Size = New System.Drawing.Size(712, 528)
        Me.TabPHISesame.TabIndex = 12
        Me.TabPHISesame.Text = "Income Protection"
        Me.TabPHISesame.UseVisualStyleBackColor = True
        '
        'IncomeProtection
        '
        Me.IncomeProtection.Location = New System.Drawing.Point(-11, 4)
        Me.IncomeProtection.Name = "IncomeProtection"
        Me.IncomeProtection.Size = New System.Drawing.Size(737, 771)
        Me.IncomeProtection.TabIndex = 0
        '
        'TabASUSesame
        '
        Me.TabASUSesame.Controls.Add(Me.PPI)
        Me.TabASUSesame.Location = New System.Drawing.Point(4, 22)
        Me.TabASUSesame.Name = "TabASUSesame"
        Me.TabASUSesame.Size = New System.Drawing.Size(712, 528)
        Me.TabASUSesame.TabIndex = 13
        Me.TabASUSesame.Text = "PPI"
        Me.TabASUSesame.UseVisualStyleBackColor = True
        '
        'PPI
        '
        Me.PPI.Controller = Nothing
        Me.PPI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PPI.Location = New System.Drawing.Point(0, 0)
        Me.PPI.Name = "PPI"
        Me.PPI.Size = New System.Drawing.Size(712, 528)
        Me.PPI.TabIndex = 0
        '
        'TabBCSesame
        '
        Me.TabBCSesame.Controls.Add(Me.BuildingsContents)
        Me.TabBCSesame.Location = New System.Drawing.Point(4, 22)
        Me.TabBCSesame.Name = "TabBCSesame"
        Me.TabBCSesame.Size = New System.Drawing.Size(712, 528)
        Me.TabBCSesame.TabIndex = 14
        Me.TabBCSesame.Text = "Buildings/Contents "
        Me.TabBCSesame.UseVisualStyleBackColor = True
        '
        'BuildingsContents
        '
        Me.BuildingsContents.BackColor = System.Drawing.Color.Transparent
        Me.BuildingsContents.Location = New System.Drawing.Point(13, 13)
        Me.BuildingsContents.Name = "BuildingsContents"
        Me.BuildingsContents.Size = New System.Drawing.Size(608, 416)
        Me.BuildingsContents.TabIndex = 0
        '
        'TabLanvalorBC
        '
        Me.TabLanvalorBC.Controls.Add(Me.BuildingsContentsLanvalor)
        Me.TabLanvalorBC.Location = New System.Drawing.Point(4, 22)
        Me.TabLanvalorBC.Name = "TabLanvalorBC"
        Me.TabLanvalorBC.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLanvalorBC.Size = New System.Drawing.Size(712, 528)
        Me.TabLanvalorBC.TabIndex = 15
        Me.TabLanvalorBC.Text = "Buildings/Contents"
        Me.TabLanvalorBC.UseVisualStyleBackColor = True
        '
        'BuildingsContentsLanvalor
        '
        Me.BuildingsContentsLanvalor.Controller = Nothing
        Me.BuildingsContentsLanvalor.Location = New System.Drawing.Point(6, 6)
        Me.BuildingsContentsLanvalor.Name = "BuildingsContentsLanvalor"
        Me.BuildingsContentsLanvalor.Size = New System.Drawing.Size(691, 475)
        Me.BuildingsContentsLanvalor.TabIndex = 0
        '
        'InsuranceNeeds
        '
        Me.Controls.Add(Me.tabControlIns)
        Me.Name = "InsuranceNeeds"
        Me.Size = New System.Drawing.Size(720, 554)
        Me.tabControlIns.ResumeLayout(False)
        Me.TabNeeds.ResumeLayout(False)
        Me.pnlJointContainer.ResumeLayout(False)
        Me.PanelJoint.ResumeLayout(False)
        Me.PanelJoint.PerformLayout()
        Me.pnlApp1.ResumeLayout(False)
        Me.pnlApp1Dock.ResumeLayout(False)
        Me.pnlApp1Dock.PerformLayout()
        Me.TabBC.ResumeLayout(False)
        Me.TabASU.ResumeLayout(False)
        Me.TabCR_IP.ResumeLayout(False)
        Me.TabCR_IP.PerformLayout()
        Me.pnlIPApp2.ResumeLayout(False)
        Me.TabPMI.ResumeLayout(False)
        Me.TabPHI.ResumeLayout(False)
        Me.TabCIC.ResumeLayout(False)
        Me.PanelCICcrap.ResumeLayout(False)
        Me.TabMPPI.ResumeLayout(False)
        Me.TabCR_GI.ResumeLayout(False)
        Me.TabCR_GI.PerformLayout()
        Me.pnlGIApp2.ResumeLayout(False)
        Me.TabLife.ResumeLayout(False)
        Me.TabLife.PerformLayout()
        Me.TabLifeSesame.ResumeLayout(False)
        Me.TabCICSesame.ResumeLayout(False)
        Me.TabPHISesame.ResumeLayout(False)
        Me.TabASUSesame.ResumeLayout(False)
        Me.TabBCSesame.ResumeLayout(False)
        Me.TabLanvalorBC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
