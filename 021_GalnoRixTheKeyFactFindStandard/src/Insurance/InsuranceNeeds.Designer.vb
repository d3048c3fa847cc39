Namespace Insurance
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsuranceNeeds
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If disposing AndAlso Not Controller Is Nothing Then
                If TypeOf _objController Is crm.FactFindNew.IFieldBinding Then
                    RemoveHandler CType(_objController, crm.FactFindNew.IFieldBinding).FieldChange, AddressOf Me.FieldChangeHandler
                End If
                Controller.Dispose(disposing)
                Controller = Nothing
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
        Me.MedicalInsurance2TextBox = New System.Windows.Forms.TextBox
        Me.optCont2 = New crm.OptionYesNo
        Me.optBuild2 = New crm.OptionYesNo
        Me.CriticalIllness2TextBox = New System.Windows.Forms.TextBox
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
        Me.MedicalInsurance1TextBox = New System.Windows.Forms.TextBox
        Me.txtASU1 = New System.Windows.Forms.TextBox
        Me.optCI1 = New crm.OptionYesNo
        Me.CriticalIllness1TextBox = New System.Windows.Forms.TextBox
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
        Me.BuildingsContents_1 = New GalnoRix.TheKey.FactFind.Standard.Insurance.BuildingsContentsCtl
        Me.TabASU = New System.Windows.Forms.TabPage
        Me.Asu1 = New GalnoRix.TheKey.FactFind.Standard.Insurance.ASUControl
        Me.TabCIC = New System.Windows.Forms.TabPage
        Me.CriticalIllnessControl = New GalnoRix.TheKey.FactFind.Standard.Insurance.CriticalIllness
        Me.TabLife = New System.Windows.Forms.TabPage
        Me.LifeProtectionTerm = New GalnoRix.TheKey.FactFind.Standard.Insurance.LifeTerm
        Me.TabIP = New System.Windows.Forms.TabPage
        Me.IPControl = New GalnoRix.TheKey.FactFind.Standard.Insurance.IncomeProtectionControl
        Me.MandatoryExtender = New crm.MandatoryExtender(Me.components)
        Me.tabControlIns.SuspendLayout()
        Me.TabNeeds.SuspendLayout()
        Me.pnlJointContainer.SuspendLayout()
        Me.PanelJoint.SuspendLayout()
        Me.pnlApp1.SuspendLayout()
        Me.pnlApp1Dock.SuspendLayout()
        Me.TabBC.SuspendLayout()
        Me.TabASU.SuspendLayout()
        Me.TabCIC.SuspendLayout()
        Me.TabLife.SuspendLayout()
        Me.TabIP.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControlIns
        '
        Me.tabControlIns.Controls.Add(Me.TabNeeds)
        Me.tabControlIns.Controls.Add(Me.TabBC)
        Me.tabControlIns.Controls.Add(Me.TabASU)
        Me.tabControlIns.Controls.Add(Me.TabCIC)
        Me.tabControlIns.Controls.Add(Me.TabLife)
        Me.tabControlIns.Controls.Add(Me.TabIP)
        Me.tabControlIns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControlIns.Location = New System.Drawing.Point(0, 0)
        Me.tabControlIns.Name = "tabControlIns"
        Me.tabControlIns.SelectedIndex = 0
        Me.tabControlIns.Size = New System.Drawing.Size(752, 554)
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
        Me.TabNeeds.Size = New System.Drawing.Size(744, 528)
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
        Me.PanelJoint.Controls.Add(Me.MedicalInsurance2TextBox)
        Me.PanelJoint.Controls.Add(Me.optCont2)
        Me.PanelJoint.Controls.Add(Me.optBuild2)
        Me.PanelJoint.Controls.Add(Me.CriticalIllness2TextBox)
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
        Me.MandatoryExtender.SetAlertStyle(Me.txtBuild2, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtBuild2.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtBuild2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.txtBuild2, Nothing)
        Me.txtBuild2.Enabled = False
        Me.txtBuild2.Location = New System.Drawing.Point(5, 261)
        Me.txtBuild2.MaxLength = 100
        Me.txtBuild2.Name = "txtBuild2"
        Me.txtBuild2.Size = New System.Drawing.Size(152, 20)
        Me.txtBuild2.TabIndex = 9
        Me.txtBuild2.Visible = False
        '
        'txtContents2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtContents2, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtContents2.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtContents2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.txtContents2, Nothing)
        Me.txtContents2.Enabled = False
        Me.txtContents2.Location = New System.Drawing.Point(5, 309)
        Me.txtContents2.MaxLength = 100
        Me.txtContents2.Name = "txtContents2"
        Me.txtContents2.Size = New System.Drawing.Size(152, 20)
        Me.txtContents2.TabIndex = 11
        Me.txtContents2.Visible = False
        '
        'txtASU2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtASU2, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtASU2.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtASU2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.txtASU2, Nothing)
        Me.txtASU2.Enabled = False
        Me.txtASU2.Location = New System.Drawing.Point(5, 148)
        Me.txtASU2.MaxLength = 100
        Me.txtASU2.Name = "txtASU2"
        Me.txtASU2.Size = New System.Drawing.Size(152, 20)
        Me.txtASU2.TabIndex = 5
        Me.txtASU2.Visible = False
        '
        'txtLife2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtLife2, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtLife2.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtLife2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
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
        Me.MandatoryExtender.SetAlertStyle(Me.optWill2, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optWill2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optWill2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optWill2, Nothing)
        Me.optWill2.Location = New System.Drawing.Point(5, 337)
        Me.optWill2.Name = "optWill2"
        Me.optWill2.Size = New System.Drawing.Size(96, 16)
        Me.optWill2.TabIndex = 12
        '
        'MedicalInsurance2TextBox
        '
        Me.MandatoryExtender.SetAlertStyle(Me.MedicalInsurance2TextBox, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MedicalInsurance2TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.MedicalInsurance2TextBox, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.MedicalInsurance2TextBox, Nothing)
        Me.MedicalInsurance2TextBox.Enabled = False
        Me.MedicalInsurance2TextBox.Location = New System.Drawing.Point(5, 212)
        Me.MedicalInsurance2TextBox.MaxLength = 100
        Me.MedicalInsurance2TextBox.Name = "MedicalInsurance2TextBox"
        Me.MedicalInsurance2TextBox.Size = New System.Drawing.Size(152, 20)
        Me.MedicalInsurance2TextBox.TabIndex = 7
        Me.MedicalInsurance2TextBox.Visible = False
        '
        'optCont2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCont2, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCont2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCont2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optCont2, Nothing)
        Me.optCont2.Location = New System.Drawing.Point(5, 289)
        Me.optCont2.Name = "optCont2"
        Me.optCont2.Size = New System.Drawing.Size(96, 16)
        Me.optCont2.TabIndex = 10
        '
        'optBuild2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optBuild2, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optBuild2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optBuild2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optBuild2, Nothing)
        Me.optBuild2.Location = New System.Drawing.Point(5, 241)
        Me.optBuild2.Name = "optBuild2"
        Me.optBuild2.Size = New System.Drawing.Size(96, 16)
        Me.optBuild2.TabIndex = 8
        '
        'CriticalIllness2TextBox
        '
        Me.MandatoryExtender.SetAlertStyle(Me.CriticalIllness2TextBox, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.CriticalIllness2TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.CriticalIllness2TextBox, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.CriticalIllness2TextBox, Nothing)
        Me.CriticalIllness2TextBox.Enabled = False
        Me.CriticalIllness2TextBox.Location = New System.Drawing.Point(5, 92)
        Me.CriticalIllness2TextBox.MaxLength = 100
        Me.CriticalIllness2TextBox.Name = "CriticalIllness2TextBox"
        Me.CriticalIllness2TextBox.Size = New System.Drawing.Size(152, 20)
        Me.CriticalIllness2TextBox.TabIndex = 3
        Me.CriticalIllness2TextBox.Visible = False
        '
        'optPMI2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPMI2, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optPMI2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPMI2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optPMI2, Nothing)
        Me.optPMI2.Location = New System.Drawing.Point(5, 193)
        Me.optPMI2.Name = "optPMI2"
        Me.optPMI2.Size = New System.Drawing.Size(96, 16)
        Me.optPMI2.TabIndex = 6
        '
        'optASU2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optASU2, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optASU2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optASU2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optASU2, Nothing)
        Me.optASU2.Location = New System.Drawing.Point(5, 129)
        Me.optASU2.Name = "optASU2"
        Me.optASU2.Size = New System.Drawing.Size(96, 16)
        Me.optASU2.TabIndex = 4
        '
        'optCI2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCI2, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCI2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCI2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optCI2, Nothing)
        Me.optCI2.Location = New System.Drawing.Point(5, 73)
        Me.optCI2.Name = "optCI2"
        Me.optCI2.Size = New System.Drawing.Size(96, 16)
        Me.optCI2.TabIndex = 2
        '
        'optLife2
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optLife2, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optLife2.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optLife2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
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
        Me.pnlApp1Dock.Controls.Add(Me.MedicalInsurance1TextBox)
        Me.pnlApp1Dock.Controls.Add(Me.txtASU1)
        Me.pnlApp1Dock.Controls.Add(Me.optCI1)
        Me.pnlApp1Dock.Controls.Add(Me.CriticalIllness1TextBox)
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
        Me.MandatoryExtender.SetAlertStyle(Me.txtContents1, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtContents1.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtContents1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.txtContents1, Nothing)
        Me.txtContents1.Enabled = False
        Me.txtContents1.Location = New System.Drawing.Point(327, 309)
        Me.txtContents1.MaxLength = 100
        Me.txtContents1.Name = "txtContents1"
        Me.txtContents1.Size = New System.Drawing.Size(152, 20)
        Me.txtContents1.TabIndex = 11
        Me.txtContents1.Visible = False
        '
        'optLife1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optLife1, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optLife1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optLife1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optLife1, Nothing)
        Me.optLife1.Location = New System.Drawing.Point(327, 17)
        Me.optLife1.Name = "optLife1"
        Me.optLife1.Size = New System.Drawing.Size(96, 16)
        Me.optLife1.TabIndex = 0
        '
        'txtBuild1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtBuild1, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtBuild1.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtBuild1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.txtBuild1, Nothing)
        Me.txtBuild1.Enabled = False
        Me.txtBuild1.Location = New System.Drawing.Point(327, 261)
        Me.txtBuild1.MaxLength = 100
        Me.txtBuild1.Name = "txtBuild1"
        Me.txtBuild1.Size = New System.Drawing.Size(152, 20)
        Me.txtBuild1.TabIndex = 9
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
        'MedicalInsurance1TextBox
        '
        Me.MandatoryExtender.SetAlertStyle(Me.MedicalInsurance1TextBox, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MedicalInsurance1TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.MedicalInsurance1TextBox, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.MedicalInsurance1TextBox, Nothing)
        Me.MedicalInsurance1TextBox.Enabled = False
        Me.MedicalInsurance1TextBox.Location = New System.Drawing.Point(327, 212)
        Me.MedicalInsurance1TextBox.MaxLength = 100
        Me.MedicalInsurance1TextBox.Name = "MedicalInsurance1TextBox"
        Me.MedicalInsurance1TextBox.Size = New System.Drawing.Size(152, 20)
        Me.MedicalInsurance1TextBox.TabIndex = 7
        Me.MedicalInsurance1TextBox.Visible = False
        '
        'txtASU1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtASU1, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtASU1.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtASU1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.txtASU1, Nothing)
        Me.txtASU1.Enabled = False
        Me.txtASU1.Location = New System.Drawing.Point(327, 148)
        Me.txtASU1.MaxLength = 100
        Me.txtASU1.Name = "txtASU1"
        Me.txtASU1.Size = New System.Drawing.Size(152, 20)
        Me.txtASU1.TabIndex = 5
        Me.txtASU1.Visible = False
        '
        'optCI1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optCI1, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCI1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCI1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optCI1, Nothing)
        Me.optCI1.Location = New System.Drawing.Point(327, 73)
        Me.optCI1.Name = "optCI1"
        Me.optCI1.Size = New System.Drawing.Size(96, 16)
        Me.optCI1.TabIndex = 2
        '
        'CriticalIllness1TextBox
        '
        Me.MandatoryExtender.SetAlertStyle(Me.CriticalIllness1TextBox, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.CriticalIllness1TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.CriticalIllness1TextBox, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.CriticalIllness1TextBox, Nothing)
        Me.CriticalIllness1TextBox.Enabled = False
        Me.CriticalIllness1TextBox.Location = New System.Drawing.Point(327, 92)
        Me.CriticalIllness1TextBox.MaxLength = 100
        Me.CriticalIllness1TextBox.Name = "CriticalIllness1TextBox"
        Me.CriticalIllness1TextBox.Size = New System.Drawing.Size(152, 20)
        Me.CriticalIllness1TextBox.TabIndex = 3
        Me.CriticalIllness1TextBox.Visible = False
        '
        'txtLife1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.txtLife1, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtLife1.BackColor = System.Drawing.SystemColors.Window
        Me.MandatoryExtender.SetClients(Me.txtLife1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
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
        Me.MandatoryExtender.SetAlertStyle(Me.optWill1, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optWill1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optWill1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optWill1, Nothing)
        Me.optWill1.Location = New System.Drawing.Point(327, 337)
        Me.optWill1.Name = "optWill1"
        Me.optWill1.Size = New System.Drawing.Size(96, 16)
        Me.optWill1.TabIndex = 12
        '
        'optASU1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optASU1, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optASU1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optASU1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optASU1, Nothing)
        Me.optASU1.Location = New System.Drawing.Point(327, 129)
        Me.optASU1.Name = "optASU1"
        Me.optASU1.Size = New System.Drawing.Size(96, 16)
        Me.optASU1.TabIndex = 4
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
        Me.MandatoryExtender.SetAlertStyle(Me.optCont1, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optCont1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optCont1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optCont1, Nothing)
        Me.optCont1.Location = New System.Drawing.Point(327, 289)
        Me.optCont1.Name = "optCont1"
        Me.optCont1.Size = New System.Drawing.Size(96, 16)
        Me.optCont1.TabIndex = 10
        '
        'optPMI1
        '
        Me.MandatoryExtender.SetAlertStyle(Me.optPMI1, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optPMI1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optPMI1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optPMI1, Nothing)
        Me.optPMI1.Location = New System.Drawing.Point(327, 193)
        Me.optPMI1.Name = "optPMI1"
        Me.optPMI1.Size = New System.Drawing.Size(96, 16)
        Me.optPMI1.TabIndex = 6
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
        Me.MandatoryExtender.SetAlertStyle(Me.optBuild1, Global.crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optBuild1.BackColor = System.Drawing.Color.Transparent
        Me.MandatoryExtender.SetClients(Me.optBuild1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.All})
        Me.MandatoryExtender.SetContainer(Me.optBuild1, Nothing)
        Me.optBuild1.Location = New System.Drawing.Point(327, 241)
        Me.optBuild1.Name = "optBuild1"
        Me.optBuild1.Size = New System.Drawing.Size(96, 16)
        Me.optBuild1.TabIndex = 8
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
        Me.TabBC.Size = New System.Drawing.Size(192, 74)
        Me.TabBC.TabIndex = 6
        Me.TabBC.Text = "Buildings/ Contents "
        Me.TabBC.UseVisualStyleBackColor = True
        '
        'BuildingsContents_1
        '
        Me.BuildingsContents_1.Location = New System.Drawing.Point(6, 13)
        Me.BuildingsContents_1.Name = "BuildingsContents_1"
        Me.BuildingsContents_1.ShowBuildings = False
        Me.BuildingsContents_1.ShowContents = False
        Me.BuildingsContents_1.Size = New System.Drawing.Size(694, 476)
        Me.BuildingsContents_1.TabIndex = 0
        '
        'TabASU
        '
        Me.TabASU.Controls.Add(Me.Asu1)
        Me.TabASU.Location = New System.Drawing.Point(4, 22)
        Me.TabASU.Name = "TabASU"
        Me.TabASU.Size = New System.Drawing.Size(192, 74)
        Me.TabASU.TabIndex = 3
        Me.TabASU.Text = "PPI/ASU"
        Me.TabASU.UseVisualStyleBackColor = True
        '
        'Asu1
        '
        Me.Asu1.Location = New System.Drawing.Point(3, 3)
        Me.Asu1.Name = "Asu1"
        Me.Asu1.Size = New System.Drawing.Size(722, 690)
        Me.Asu1.TabIndex = 0
        '
        'TabCIC
        '
        Me.TabCIC.Controls.Add(Me.CriticalIllnessControl)
        Me.TabCIC.Location = New System.Drawing.Point(4, 22)
        Me.TabCIC.Name = "TabCIC"
        Me.TabCIC.Size = New System.Drawing.Size(192, 74)
        Me.TabCIC.TabIndex = 2
        Me.TabCIC.Text = "Critical Illness"
        Me.TabCIC.UseVisualStyleBackColor = True
        '
        'CriticalIllnessControl
        '
        Me.CriticalIllnessControl.Location = New System.Drawing.Point(5, 7)
        Me.CriticalIllnessControl.Name = "CriticalIllnessControl"
        Me.CriticalIllnessControl.Size = New System.Drawing.Size(736, 510)
        Me.CriticalIllnessControl.TabIndex = 0
        '
        'TabLife
        '
        Me.TabLife.Controls.Add(Me.LifeProtectionTerm)
        Me.TabLife.Location = New System.Drawing.Point(4, 22)
        Me.TabLife.Name = "TabLife"
        Me.TabLife.Size = New System.Drawing.Size(192, 74)
        Me.TabLife.TabIndex = 1
        Me.TabLife.Text = "Life Protection/Term  "
        Me.TabLife.UseVisualStyleBackColor = True
        '
        'LifeProtectionTerm
        '
        Me.LifeProtectionTerm.Controller = Nothing
        Me.LifeProtectionTerm.Location = New System.Drawing.Point(1, 7)
        Me.LifeProtectionTerm.Name = "LifeProtectionTerm"
        Me.LifeProtectionTerm.Size = New System.Drawing.Size(736, 497)
        Me.LifeProtectionTerm.TabIndex = 0
        '
        'TabIP
        '
        Me.TabIP.Controls.Add(Me.IPControl)
        Me.TabIP.Location = New System.Drawing.Point(4, 22)
        Me.TabIP.Name = "TabIP"
        Me.TabIP.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIP.Size = New System.Drawing.Size(192, 74)
        Me.TabIP.TabIndex = 7
        Me.TabIP.Text = "Income Protection (PHI)"
        Me.TabIP.UseVisualStyleBackColor = True
        '
        'IPControl
        '
        Me.IPControl.Location = New System.Drawing.Point(7, 7)
        Me.IPControl.Name = "IPControl"
        Me.IPControl.Size = New System.Drawing.Size(723, 690)
        Me.IPControl.TabIndex = 0
        '
        'InsuranceNeeds
        '
        Me.Controls.Add(Me.tabControlIns)
        Me.Name = "InsuranceNeeds"
        Me.Size = New System.Drawing.Size(752, 554)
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
        Me.TabCIC.ResumeLayout(False)
        Me.TabLife.ResumeLayout(False)
        Me.TabIP.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents optTerm As crm.OptionYesNo
    Friend WithEvents optCI As crm.OptionYesNo
    Friend WithEvents optTermFacts As crm.OptionYesNo
    Friend WithEvents OptionYesNo1 As crm.OptionYesNo
    Friend WithEvents OptionYesNo2 As crm.OptionYesNo
    Friend WithEvents OptionYesNo3 As crm.OptionYesNo
    Friend WithEvents OptionYesNo4 As crm.OptionYesNo
    Friend WithEvents TabNeeds As System.Windows.Forms.TabPage
    Friend WithEvents LabelLifeRequiredCover As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PanelJoint As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelCICoverRequired As System.Windows.Forms.Label
    Friend WithEvents LabelASUcoverRequired As System.Windows.Forms.Label
    Friend WithEvents TabLife As System.Windows.Forms.TabPage
    Friend WithEvents optLife1 As crm.OptionYesNo
    Friend WithEvents optLife2 As crm.OptionYesNo
    Friend WithEvents TabCIC As System.Windows.Forms.TabPage
    Friend WithEvents TabASU As System.Windows.Forms.TabPage
    Friend WithEvents Asu1 As ASUControl
    Friend WithEvents optBuild1 As crm.OptionYesNo
    Friend WithEvents optPMI1 As crm.OptionYesNo
    Friend WithEvents optASU1 As crm.OptionYesNo
    Friend WithEvents optCI1 As crm.OptionYesNo
    Friend WithEvents optBuild2 As crm.OptionYesNo
    Friend WithEvents optPMI2 As crm.OptionYesNo
    Friend WithEvents optASU2 As crm.OptionYesNo
    Friend WithEvents optCI2 As crm.OptionYesNo
    Friend WithEvents optCont1 As crm.OptionYesNo
    Friend WithEvents optCont2 As crm.OptionYesNo
    Friend WithEvents tabControlIns As System.Windows.Forms.TabControl
    Friend WithEvents lblPMI As System.Windows.Forms.Label
    Friend WithEvents lblBuildings As System.Windows.Forms.Label
    Friend WithEvents lblContents As System.Windows.Forms.Label
    Friend WithEvents LabelMadeWill As System.Windows.Forms.Label
    Friend WithEvents optWill1 As crm.OptionYesNo
    Friend WithEvents optWill2 As crm.OptionYesNo
    Friend WithEvents MandatoryExtender As crm.MandatoryExtender
    Friend WithEvents txtLife1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLife2 As System.Windows.Forms.TextBox
    Friend WithEvents txtContents1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBuild1 As System.Windows.Forms.TextBox
    Friend WithEvents txtASU1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBuild2 As System.Windows.Forms.TextBox
    Friend WithEvents txtContents2 As System.Windows.Forms.TextBox
    Friend WithEvents txtASU2 As System.Windows.Forms.TextBox
    Friend WithEvents pnlJointContainer As System.Windows.Forms.Panel
    Friend WithEvents pnlApp1 As System.Windows.Forms.Panel
    Friend WithEvents pnlApp1Dock As System.Windows.Forms.Panel
    Friend WithEvents TabBC As System.Windows.Forms.TabPage
    Friend WithEvents BuildingsContents_1 As BuildingsContentsCtl
    Friend WithEvents MedicalInsurance2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents CriticalIllness2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents MedicalInsurance1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents CriticalIllness1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents LifeProtectionTerm As GalnoRix.TheKey.FactFind.Standard.Insurance.LifeTerm
    Friend WithEvents CriticalIllnessControl As GalnoRix.TheKey.FactFind.Standard.Insurance.CriticalIllness
    Friend WithEvents TabIP As System.Windows.Forms.TabPage
    Friend WithEvents IPControl As GalnoRix.TheKey.FactFind.Standard.Insurance.IncomeProtectionControl

End Class
End Namespace
