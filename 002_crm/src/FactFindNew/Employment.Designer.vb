Namespace FactFindNew
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Employment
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
        Me.components = New System.ComponentModel.Container
        Me.btnEmploymentAddress2 = New System.Windows.Forms.Button
        Me.lstEmploy2 = New System.Windows.Forms.CheckedListBox
        Me.txtOcc2 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtProb2 = New System.Windows.Forms.TextBox
        Me.btnPreviousEmployment2 = New System.Windows.Forms.Button
        Me.PanelJoint = New System.Windows.Forms.Panel
        Me.txtRetire2 = New crm.NumberBox
        Me.txtHours2 = New crm.NumberBox
        Me.optInProbation2 = New crm.OptionYesNo
        Me.dteContractEnd2 = New crm.DateLookup
        Me.dteStarted2 = New crm.DateLookup
        Me.txtEmploy2 = New System.Windows.Forms.TextBox
        Me.cboEmpBasis2 = New System.Windows.Forms.ComboBox
        Me.btnEmploymentAddress1 = New System.Windows.Forms.Button
        Me.lblHours = New System.Windows.Forms.Label
        Me.lstEmploy1 = New System.Windows.Forms.CheckedListBox
        Me.lblAccountant = New System.Windows.Forms.Label
        Me.txtOcc1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnMoreOccupations = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPreEmp2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblProbationDetails = New System.Windows.Forms.Label
        Me.lblContractEnd = New System.Windows.Forms.Label
        Me.lblEmploymentBasis = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PanelPrevEmp1 = New System.Windows.Forms.Panel
        Me.btnPreviousEmployment1 = New System.Windows.Forms.Button
        Me.dtePrevEmpLeft1 = New crm.DateLookup
        Me.dtePrevEmpStart1 = New crm.DateLookup
        Me.txtPreEmp1 = New System.Windows.Forms.TextBox
        Me.txtPrevOcc1 = New System.Windows.Forms.TextBox
        Me.cboEmpBasis1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.PanelMort = New System.Windows.Forms.Panel
        Me.PanelPrevEmp2 = New System.Windows.Forms.Panel
        Me.dtePrevEmpLeft2 = New crm.DateLookup
        Me.dtePrevEmpStart2 = New crm.DateLookup
        Me.txtPrevOcc2 = New System.Windows.Forms.TextBox
        Me.txtProb1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtEmploy1 = New System.Windows.Forms.TextBox
        Me.txtRetire1 = New crm.NumberBox
        Me.txtHours1 = New crm.NumberBox
        Me.Accountant = New crm.ContactView
        Me.optInProbation1 = New crm.OptionYesNo
        Me.dteContractEnd1 = New crm.DateLookup
        Me.dteStarted1 = New crm.DateLookup
        Me.mandatoryExtenderEmployment = New crm.MandatoryExtender(Me.components)
        Me.PanelJoint.SuspendLayout()
        Me.PanelPrevEmp1.SuspendLayout()
        Me.PanelMort.SuspendLayout()
        Me.PanelPrevEmp2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEmploymentAddress2
        '
        Me.btnEmploymentAddress2.Location = New System.Drawing.Point(176, 92)
        Me.btnEmploymentAddress2.Name = "btnEmploymentAddress2"
        Me.btnEmploymentAddress2.Size = New System.Drawing.Size(60, 23)
        Me.btnEmploymentAddress2.TabIndex = 2
        Me.btnEmploymentAddress2.Text = "Address"
        Me.btnEmploymentAddress2.UseVisualStyleBackColor = True
        '
        'lstEmploy2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.lstEmploy2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.lstEmploy2.CheckOnClick = True
        Me.mandatoryExtenderEmployment.SetClients(Me.lstEmploy2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.lstEmploy2, Nothing)
        Me.lstEmploy2.Items.AddRange(New Object() {"Employed", "Self Employed", "Retired", "Not Employed"})
        Me.lstEmploy2.Location = New System.Drawing.Point(19, 27)
        Me.lstEmploy2.Name = "lstEmploy2"
        Me.lstEmploy2.Size = New System.Drawing.Size(136, 64)
        Me.lstEmploy2.TabIndex = 0
        '
        'txtOcc2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtOcc2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtOcc2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtOcc2, Nothing)
        Me.txtOcc2.Location = New System.Drawing.Point(19, 120)
        Me.txtOcc2.MaxLength = 100
        Me.txtOcc2.Name = "txtOcc2"
        Me.txtOcc2.Size = New System.Drawing.Size(200, 20)
        Me.txtOcc2.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(9, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(176, 16)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Employment status - are you"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(19, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(152, 16)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Applicant 2"
        '
        'txtProb2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtProb2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtProb2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtProb2, Nothing)
        Me.txtProb2.Location = New System.Drawing.Point(19, 257)
        Me.txtProb2.MaxLength = 50
        Me.txtProb2.Name = "txtProb2"
        Me.txtProb2.Size = New System.Drawing.Size(200, 20)
        Me.txtProb2.TabIndex = 9
        '
        'btnPreviousEmployment2
        '
        Me.btnPreviousEmployment2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPreviousEmployment2.Location = New System.Drawing.Point(0, 104)
        Me.btnPreviousEmployment2.Name = "btnPreviousEmployment2"
        Me.btnPreviousEmployment2.Size = New System.Drawing.Size(144, 24)
        Me.btnPreviousEmployment2.TabIndex = 4
        Me.btnPreviousEmployment2.Text = "More Previous Employment"
        '
        'PanelJoint
        '
        Me.PanelJoint.Controls.Add(Me.txtRetire2)
        Me.PanelJoint.Controls.Add(Me.btnEmploymentAddress2)
        Me.PanelJoint.Controls.Add(Me.txtHours2)
        Me.PanelJoint.Controls.Add(Me.lstEmploy2)
        Me.PanelJoint.Controls.Add(Me.optInProbation2)
        Me.PanelJoint.Controls.Add(Me.txtOcc2)
        Me.PanelJoint.Controls.Add(Me.dteContractEnd2)
        Me.PanelJoint.Controls.Add(Me.dteStarted2)
        Me.PanelJoint.Controls.Add(Me.Label13)
        Me.PanelJoint.Controls.Add(Me.txtProb2)
        Me.PanelJoint.Controls.Add(Me.txtEmploy2)
        Me.PanelJoint.Controls.Add(Me.cboEmpBasis2)
        Me.PanelJoint.Location = New System.Drawing.Point(453, 1)
        Me.PanelJoint.Name = "PanelJoint"
        Me.PanelJoint.Size = New System.Drawing.Size(260, 310)
        Me.PanelJoint.TabIndex = 12
        '
        'txtRetire2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtRetire2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtRetire2.AllowZero = False
        Me.mandatoryExtenderEmployment.SetClients(Me.txtRetire2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtRetire2, Nothing)
        Me.txtRetire2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRetire2.Location = New System.Drawing.Point(19, 282)
        Me.txtRetire2.MaxLength = 3
        Me.txtRetire2.Name = "txtRetire2"
        Me.txtRetire2.Readonly = False
        Me.txtRetire2.Size = New System.Drawing.Size(48, 20)
        Me.txtRetire2.TabIndex = 10
        Me.txtRetire2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRetire2.Value = Nothing
        Me.txtRetire2.ZeroValueMessage = "Please enter a value greater than 0 for Applicant 2 retirement age."
        '
        'txtHours2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtHours2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtHours2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtHours2, Nothing)
        Me.txtHours2.Enabled = False
        Me.txtHours2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours2.Location = New System.Drawing.Point(19, 174)
        Me.txtHours2.MaxLength = 2
        Me.txtHours2.Name = "txtHours2"
        Me.txtHours2.Readonly = False
        Me.txtHours2.Size = New System.Drawing.Size(48, 20)
        Me.txtHours2.TabIndex = 5
        Me.txtHours2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHours2.Value = Nothing
        Me.txtHours2.Visible = False
        '
        'optInProbation2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.optInProbation2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optInProbation2.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderEmployment.SetClients(Me.optInProbation2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.optInProbation2, Nothing)
        Me.optInProbation2.Location = New System.Drawing.Point(19, 257)
        Me.optInProbation2.Name = "optInProbation2"
        Me.optInProbation2.Size = New System.Drawing.Size(120, 16)
        Me.optInProbation2.TabIndex = 8
        '
        'dteContractEnd2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.dteContractEnd2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.dteContractEnd2.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderEmployment.SetClients(Me.dteContractEnd2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.dteContractEnd2, Nothing)
        Me.dteContractEnd2.DateString = ""
        Me.dteContractEnd2.DisplayTime = False
        Me.dteContractEnd2.DontAllowFutureDates = False
        Me.dteContractEnd2.Enabled = False
        Me.dteContractEnd2.FutureDate = True
        Me.dteContractEnd2.Location = New System.Drawing.Point(19, 200)
        Me.dteContractEnd2.Name = "dteContractEnd2"
        Me.dteContractEnd2.NotMoreThan12MonthsAgo = False
        Me.dteContractEnd2.Size = New System.Drawing.Size(136, 24)
        Me.dteContractEnd2.TabIndex = 6
        Me.dteContractEnd2.Visible = False
        '
        'dteStarted2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.dteStarted2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.dteStarted2.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderEmployment.SetClients(Me.dteStarted2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.dteStarted2, Nothing)
        Me.dteStarted2.DateString = ""
        Me.dteStarted2.DisplayTime = False
        Me.dteStarted2.DontAllowFutureDates = True
        Me.dteStarted2.FutureDate = False
        Me.dteStarted2.Location = New System.Drawing.Point(19, 230)
        Me.dteStarted2.Name = "dteStarted2"
        Me.dteStarted2.NotMoreThan12MonthsAgo = False
        Me.dteStarted2.Size = New System.Drawing.Size(136, 24)
        Me.dteStarted2.TabIndex = 7
        '
        'txtEmploy2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtEmploy2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtEmploy2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtEmploy2, Nothing)
        Me.txtEmploy2.Location = New System.Drawing.Point(19, 94)
        Me.txtEmploy2.MaxLength = 50
        Me.txtEmploy2.Name = "txtEmploy2"
        Me.txtEmploy2.Size = New System.Drawing.Size(136, 20)
        Me.txtEmploy2.TabIndex = 1
        '
        'cboEmpBasis2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.cboEmpBasis2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.cboEmpBasis2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.cboEmpBasis2, Nothing)
        Me.cboEmpBasis2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpBasis2.Items.AddRange(New Object() {"", "Permanent", "Temp", "Contract"})
        Me.cboEmpBasis2.Location = New System.Drawing.Point(19, 147)
        Me.cboEmpBasis2.Name = "cboEmpBasis2"
        Me.cboEmpBasis2.Size = New System.Drawing.Size(128, 21)
        Me.cboEmpBasis2.TabIndex = 4
        '
        'btnEmploymentAddress1
        '
        Me.btnEmploymentAddress1.Location = New System.Drawing.Point(369, 94)
        Me.btnEmploymentAddress1.Name = "btnEmploymentAddress1"
        Me.btnEmploymentAddress1.Size = New System.Drawing.Size(60, 23)
        Me.btnEmploymentAddress1.TabIndex = 2
        Me.btnEmploymentAddress1.Text = "Address"
        Me.btnEmploymentAddress1.UseVisualStyleBackColor = True
        '
        'lblHours
        '
        Me.lblHours.Enabled = False
        Me.lblHours.Location = New System.Drawing.Point(9, 178)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Size = New System.Drawing.Size(192, 16)
        Me.lblHours.TabIndex = 23
        Me.lblHours.Text = "What are your basic hours worked?"
        Me.lblHours.Visible = False
        '
        'lstEmploy1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.lstEmploy1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.lstEmploy1.CheckOnClick = True
        Me.mandatoryExtenderEmployment.SetClients(Me.lstEmploy1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.lstEmploy1, Nothing)
        Me.lstEmploy1.Items.AddRange(New Object() {"Employed", "Self Employed", "Retired", "Not Employed"})
        Me.lstEmploy1.Location = New System.Drawing.Point(209, 28)
        Me.lstEmploy1.Name = "lstEmploy1"
        Me.lstEmploy1.Size = New System.Drawing.Size(136, 64)
        Me.lstEmploy1.TabIndex = 0
        '
        'lblAccountant
        '
        Me.lblAccountant.Location = New System.Drawing.Point(14, 471)
        Me.lblAccountant.Name = "lblAccountant"
        Me.lblAccountant.Size = New System.Drawing.Size(66, 16)
        Me.lblAccountant.TabIndex = 22
        Me.lblAccountant.Text = "Accountant"
        '
        'txtOcc1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtOcc1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtOcc1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtOcc1, Nothing)
        Me.txtOcc1.Location = New System.Drawing.Point(209, 121)
        Me.txtOcc1.MaxLength = 100
        Me.txtOcc1.Name = "txtOcc1"
        Me.txtOcc1.Size = New System.Drawing.Size(200, 20)
        Me.txtOcc1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 126)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Occupation / Job Title"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(152, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 16)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Left"
        '
        'btnMoreOccupations
        '
        Me.btnMoreOccupations.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMoreOccupations.Location = New System.Drawing.Point(0, 122)
        Me.btnMoreOccupations.Name = "btnMoreOccupations"
        Me.btnMoreOccupations.Size = New System.Drawing.Size(144, 24)
        Me.btnMoreOccupations.TabIndex = 1
        Me.btnMoreOccupations.Text = "More Occupations"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(26, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 16)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Time in employment"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(24, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 16)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Previous employer"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(24, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Previous occupation"
        '
        'txtPreEmp2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtPreEmp2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtPreEmp2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtPreEmp2, Nothing)
        Me.txtPreEmp2.Location = New System.Drawing.Point(0, 24)
        Me.txtPreEmp2.MaxLength = 50
        Me.txtPreEmp2.Name = "txtPreEmp2"
        Me.txtPreEmp2.Size = New System.Drawing.Size(207, 20)
        Me.txtPreEmp2.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(9, 287)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 16)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Your expected retirement age"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(184, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "If employed less than 1 year"
        '
        'lblProbationDetails
        '
        Me.lblProbationDetails.Location = New System.Drawing.Point(9, 258)
        Me.lblProbationDetails.Name = "lblProbationDetails"
        Me.lblProbationDetails.Size = New System.Drawing.Size(200, 16)
        Me.lblProbationDetails.TabIndex = 19
        Me.lblProbationDetails.Text = "Details of probationary period, if any"
        '
        'lblContractEnd
        '
        Me.lblContractEnd.Enabled = False
        Me.lblContractEnd.Location = New System.Drawing.Point(9, 201)
        Me.lblContractEnd.Name = "lblContractEnd"
        Me.lblContractEnd.Size = New System.Drawing.Size(213, 30)
        Me.lblContractEnd.TabIndex = 18
        Me.lblContractEnd.Text = "If contract worker, please specify end of contract date"
        Me.lblContractEnd.Visible = False
        '
        'lblEmploymentBasis
        '
        Me.lblEmploymentBasis.Location = New System.Drawing.Point(9, 151)
        Me.lblEmploymentBasis.Name = "lblEmploymentBasis"
        Me.lblEmploymentBasis.Size = New System.Drawing.Size(152, 16)
        Me.lblEmploymentBasis.TabIndex = 16
        Me.lblEmploymentBasis.Text = "On what basis"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 235)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Current employment start date"
        '
        'PanelPrevEmp1
        '
        Me.PanelPrevEmp1.Controls.Add(Me.btnPreviousEmployment1)
        Me.PanelPrevEmp1.Controls.Add(Me.dtePrevEmpLeft1)
        Me.PanelPrevEmp1.Controls.Add(Me.dtePrevEmpStart1)
        Me.PanelPrevEmp1.Controls.Add(Me.txtPreEmp1)
        Me.PanelPrevEmp1.Controls.Add(Me.txtPrevOcc1)
        Me.PanelPrevEmp1.Location = New System.Drawing.Point(200, 18)
        Me.PanelPrevEmp1.Name = "PanelPrevEmp1"
        Me.PanelPrevEmp1.Size = New System.Drawing.Size(247, 128)
        Me.PanelPrevEmp1.TabIndex = 0
        '
        'btnPreviousEmployment1
        '
        Me.btnPreviousEmployment1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPreviousEmployment1.Location = New System.Drawing.Point(0, 104)
        Me.btnPreviousEmployment1.Name = "btnPreviousEmployment1"
        Me.btnPreviousEmployment1.Size = New System.Drawing.Size(144, 24)
        Me.btnPreviousEmployment1.TabIndex = 4
        Me.btnPreviousEmployment1.Text = "More Previous Employment"
        '
        'dtePrevEmpLeft1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.dtePrevEmpLeft1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.dtePrevEmpLeft1.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderEmployment.SetClients(Me.dtePrevEmpLeft1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.dtePrevEmpLeft1, Nothing)
        Me.dtePrevEmpLeft1.DateString = ""
        Me.dtePrevEmpLeft1.DisplayTime = False
        Me.dtePrevEmpLeft1.DontAllowFutureDates = True
        Me.dtePrevEmpLeft1.FutureDate = False
        Me.dtePrevEmpLeft1.Location = New System.Drawing.Point(0, 80)
        Me.dtePrevEmpLeft1.Name = "dtePrevEmpLeft1"
        Me.dtePrevEmpLeft1.NotMoreThan12MonthsAgo = False
        Me.dtePrevEmpLeft1.Size = New System.Drawing.Size(136, 24)
        Me.dtePrevEmpLeft1.TabIndex = 3
        '
        'dtePrevEmpStart1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.dtePrevEmpStart1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.dtePrevEmpStart1.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderEmployment.SetClients(Me.dtePrevEmpStart1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.dtePrevEmpStart1, Nothing)
        Me.dtePrevEmpStart1.DateString = ""
        Me.dtePrevEmpStart1.DisplayTime = False
        Me.dtePrevEmpStart1.DontAllowFutureDates = True
        Me.dtePrevEmpStart1.FutureDate = False
        Me.dtePrevEmpStart1.Location = New System.Drawing.Point(0, 50)
        Me.dtePrevEmpStart1.Name = "dtePrevEmpStart1"
        Me.dtePrevEmpStart1.NotMoreThan12MonthsAgo = False
        Me.dtePrevEmpStart1.Size = New System.Drawing.Size(136, 24)
        Me.dtePrevEmpStart1.TabIndex = 2
        '
        'txtPreEmp1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtPreEmp1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtPreEmp1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtPreEmp1, Nothing)
        Me.txtPreEmp1.Location = New System.Drawing.Point(0, 24)
        Me.txtPreEmp1.MaxLength = 50
        Me.txtPreEmp1.Name = "txtPreEmp1"
        Me.txtPreEmp1.Size = New System.Drawing.Size(208, 20)
        Me.txtPreEmp1.TabIndex = 1
        '
        'txtPrevOcc1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtPrevOcc1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtPrevOcc1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtPrevOcc1, Nothing)
        Me.txtPrevOcc1.Location = New System.Drawing.Point(0, 0)
        Me.txtPrevOcc1.MaxLength = 50
        Me.txtPrevOcc1.Name = "txtPrevOcc1"
        Me.txtPrevOcc1.Size = New System.Drawing.Size(208, 20)
        Me.txtPrevOcc1.TabIndex = 0
        '
        'cboEmpBasis1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.cboEmpBasis1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.cboEmpBasis1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.cboEmpBasis1, Nothing)
        Me.cboEmpBasis1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpBasis1.Items.AddRange(New Object() {"", "Permanent", "Temp", "Contract"})
        Me.cboEmpBasis1.Location = New System.Drawing.Point(209, 148)
        Me.cboEmpBasis1.Name = "cboEmpBasis1"
        Me.cboEmpBasis1.Size = New System.Drawing.Size(128, 21)
        Me.cboEmpBasis1.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(9, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(192, 16)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Current employer/Name of business"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(152, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 16)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Started"
        '
        'PanelMort
        '
        Me.PanelMort.Controls.Add(Me.Label14)
        Me.PanelMort.Controls.Add(Me.PanelPrevEmp1)
        Me.PanelMort.Controls.Add(Me.btnMoreOccupations)
        Me.PanelMort.Controls.Add(Me.Label10)
        Me.PanelMort.Controls.Add(Me.Label9)
        Me.PanelMort.Controls.Add(Me.Label8)
        Me.PanelMort.Controls.Add(Me.Label7)
        Me.PanelMort.Controls.Add(Me.Label15)
        Me.PanelMort.Location = New System.Drawing.Point(9, 310)
        Me.PanelMort.Name = "PanelMort"
        Me.PanelMort.Size = New System.Drawing.Size(451, 150)
        Me.PanelMort.TabIndex = 11
        Me.PanelMort.Visible = False
        '
        'PanelPrevEmp2
        '
        Me.PanelPrevEmp2.Controls.Add(Me.btnPreviousEmployment2)
        Me.PanelPrevEmp2.Controls.Add(Me.dtePrevEmpLeft2)
        Me.PanelPrevEmp2.Controls.Add(Me.dtePrevEmpStart2)
        Me.PanelPrevEmp2.Controls.Add(Me.txtPreEmp2)
        Me.PanelPrevEmp2.Controls.Add(Me.txtPrevOcc2)
        Me.PanelPrevEmp2.Location = New System.Drawing.Point(466, 328)
        Me.PanelPrevEmp2.Name = "PanelPrevEmp2"
        Me.PanelPrevEmp2.Size = New System.Drawing.Size(247, 128)
        Me.PanelPrevEmp2.TabIndex = 13
        '
        'dtePrevEmpLeft2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.dtePrevEmpLeft2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.dtePrevEmpLeft2.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderEmployment.SetClients(Me.dtePrevEmpLeft2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.dtePrevEmpLeft2, Nothing)
        Me.dtePrevEmpLeft2.DateString = ""
        Me.dtePrevEmpLeft2.DisplayTime = False
        Me.dtePrevEmpLeft2.DontAllowFutureDates = True
        Me.dtePrevEmpLeft2.FutureDate = False
        Me.dtePrevEmpLeft2.Location = New System.Drawing.Point(0, 80)
        Me.dtePrevEmpLeft2.Name = "dtePrevEmpLeft2"
        Me.dtePrevEmpLeft2.NotMoreThan12MonthsAgo = False
        Me.dtePrevEmpLeft2.Size = New System.Drawing.Size(136, 24)
        Me.dtePrevEmpLeft2.TabIndex = 3
        '
        'dtePrevEmpStart2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.dtePrevEmpStart2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.dtePrevEmpStart2.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderEmployment.SetClients(Me.dtePrevEmpStart2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.dtePrevEmpStart2, Nothing)
        Me.dtePrevEmpStart2.DateString = ""
        Me.dtePrevEmpStart2.DisplayTime = False
        Me.dtePrevEmpStart2.DontAllowFutureDates = True
        Me.dtePrevEmpStart2.FutureDate = False
        Me.dtePrevEmpStart2.Location = New System.Drawing.Point(0, 50)
        Me.dtePrevEmpStart2.Name = "dtePrevEmpStart2"
        Me.dtePrevEmpStart2.NotMoreThan12MonthsAgo = False
        Me.dtePrevEmpStart2.Size = New System.Drawing.Size(136, 24)
        Me.dtePrevEmpStart2.TabIndex = 2
        '
        'txtPrevOcc2
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtPrevOcc2, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtPrevOcc2, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtPrevOcc2, Nothing)
        Me.txtPrevOcc2.Location = New System.Drawing.Point(0, 0)
        Me.txtPrevOcc2.MaxLength = 50
        Me.txtPrevOcc2.Name = "txtPrevOcc2"
        Me.txtPrevOcc2.Size = New System.Drawing.Size(208, 20)
        Me.txtPrevOcc2.TabIndex = 0
        '
        'txtProb1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtProb1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtProb1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtProb1, Nothing)
        Me.txtProb1.Location = New System.Drawing.Point(209, 258)
        Me.txtProb1.MaxLength = 50
        Me.txtProb1.Name = "txtProb1"
        Me.txtProb1.Size = New System.Drawing.Size(200, 20)
        Me.txtProb1.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(209, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 16)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Applicant 1"
        '
        'txtEmploy1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtEmploy1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtEmploy1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtEmploy1, Nothing)
        Me.txtEmploy1.Location = New System.Drawing.Point(209, 95)
        Me.txtEmploy1.MaxLength = 50
        Me.txtEmploy1.Name = "txtEmploy1"
        Me.txtEmploy1.Size = New System.Drawing.Size(136, 20)
        Me.txtEmploy1.TabIndex = 1
        '
        'txtRetire1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtRetire1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.txtRetire1.AllowZero = False
        Me.mandatoryExtenderEmployment.SetClients(Me.txtRetire1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtRetire1, Nothing)
        Me.txtRetire1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRetire1.Location = New System.Drawing.Point(209, 283)
        Me.txtRetire1.MaxLength = 3
        Me.txtRetire1.Name = "txtRetire1"
        Me.txtRetire1.Readonly = False
        Me.txtRetire1.Size = New System.Drawing.Size(48, 20)
        Me.txtRetire1.TabIndex = 10
        Me.txtRetire1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRetire1.Value = Nothing
        Me.txtRetire1.ZeroValueMessage = "Please enter a value greater than 0 for Applicant 1 retirement age."
        '
        'txtHours1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.txtHours1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.mandatoryExtenderEmployment.SetClients(Me.txtHours1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.txtHours1, Nothing)
        Me.txtHours1.Enabled = False
        Me.txtHours1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHours1.Location = New System.Drawing.Point(209, 175)
        Me.txtHours1.MaxLength = 2
        Me.txtHours1.Name = "txtHours1"
        Me.txtHours1.Readonly = False
        Me.txtHours1.Size = New System.Drawing.Size(48, 20)
        Me.txtHours1.TabIndex = 5
        Me.txtHours1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHours1.Value = Nothing
        Me.txtHours1.Visible = False
        '
        'Accountant
        '
        Me.Accountant.ContactRef = Nothing
        Me.Accountant.ContactType = "Accountant"
        Me.Accountant.Location = New System.Drawing.Point(86, 471)
        Me.Accountant.Name = "Accountant"
        Me.Accountant.ProductID = Nothing
        Me.Accountant.Size = New System.Drawing.Size(627, 32)
        Me.Accountant.TabIndex = 14
        '
        'optInProbation1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.optInProbation1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.optInProbation1.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderEmployment.SetClients(Me.optInProbation1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.optInProbation1, Nothing)
        Me.optInProbation1.Location = New System.Drawing.Point(209, 258)
        Me.optInProbation1.Name = "optInProbation1"
        Me.optInProbation1.Size = New System.Drawing.Size(120, 16)
        Me.optInProbation1.TabIndex = 8
        '
        'dteContractEnd1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.dteContractEnd1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.dteContractEnd1.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderEmployment.SetClients(Me.dteContractEnd1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.dteContractEnd1, Nothing)
        Me.dteContractEnd1.DateString = ""
        Me.dteContractEnd1.DisplayTime = False
        Me.dteContractEnd1.DontAllowFutureDates = False
        Me.dteContractEnd1.Enabled = False
        Me.dteContractEnd1.FutureDate = True
        Me.dteContractEnd1.Location = New System.Drawing.Point(209, 201)
        Me.dteContractEnd1.Name = "dteContractEnd1"
        Me.dteContractEnd1.NotMoreThan12MonthsAgo = False
        Me.dteContractEnd1.Size = New System.Drawing.Size(136, 24)
        Me.dteContractEnd1.TabIndex = 6
        Me.dteContractEnd1.Visible = False
        '
        'dteStarted1
        '
        Me.mandatoryExtenderEmployment.SetAlertStyle(Me.dteStarted1, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.dteStarted1.BackColor = System.Drawing.Color.Transparent
        Me.mandatoryExtenderEmployment.SetClients(Me.dteStarted1, New crmDBA.SystemInfo.UserSettings.eCDversion() {crmDBA.SystemInfo.UserSettings.eCDversion.Standard})
        Me.mandatoryExtenderEmployment.SetContainer(Me.dteStarted1, Nothing)
        Me.dteStarted1.DateString = ""
        Me.dteStarted1.DisplayTime = False
        Me.dteStarted1.DontAllowFutureDates = True
        Me.dteStarted1.FutureDate = False
        Me.dteStarted1.Location = New System.Drawing.Point(209, 231)
        Me.dteStarted1.Name = "dteStarted1"
        Me.dteStarted1.NotMoreThan12MonthsAgo = False
        Me.dteStarted1.Size = New System.Drawing.Size(128, 24)
        Me.dteStarted1.TabIndex = 7
        '
        'Employment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtRetire1)
        Me.Controls.Add(Me.PanelPrevEmp2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.PanelJoint)
        Me.Controls.Add(Me.txtHours1)
        Me.Controls.Add(Me.btnEmploymentAddress1)
        Me.Controls.Add(Me.lblHours)
        Me.Controls.Add(Me.lstEmploy1)
        Me.Controls.Add(Me.Accountant)
        Me.Controls.Add(Me.optInProbation1)
        Me.Controls.Add(Me.dteContractEnd1)
        Me.Controls.Add(Me.dteStarted1)
        Me.Controls.Add(Me.lblAccountant)
        Me.Controls.Add(Me.txtOcc1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblContractEnd)
        Me.Controls.Add(Me.lblEmploymentBasis)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboEmpBasis1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PanelMort)
        Me.Controls.Add(Me.txtProb1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtEmploy1)
        Me.Controls.Add(Me.lblProbationDetails)
        Me.Name = "Employment"
        Me.Size = New System.Drawing.Size(731, 510)
        Me.PanelJoint.ResumeLayout(False)
        Me.PanelJoint.PerformLayout()
        Me.PanelPrevEmp1.ResumeLayout(False)
        Me.PanelPrevEmp1.PerformLayout()
        Me.PanelMort.ResumeLayout(False)
        Me.PanelPrevEmp2.ResumeLayout(False)
        Me.PanelPrevEmp2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnEmploymentAddress2 As System.Windows.Forms.Button
    Friend WithEvents txtHours2 As crm.NumberBox
    Friend WithEvents lstEmploy2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents optInProbation2 As crm.OptionYesNo
    Friend WithEvents txtOcc2 As System.Windows.Forms.TextBox
    Friend WithEvents dteContractEnd2 As crm.DateLookup
    Friend WithEvents dteStarted2 As crm.DateLookup
    Private WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtProb2 As System.Windows.Forms.TextBox
    Friend WithEvents btnPreviousEmployment2 As System.Windows.Forms.Button
    Friend WithEvents dtePrevEmpLeft2 As crm.DateLookup
    Friend WithEvents PanelJoint As System.Windows.Forms.Panel
    Friend WithEvents txtEmploy2 As System.Windows.Forms.TextBox
    Friend WithEvents cboEmpBasis2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtHours1 As crm.NumberBox
    Friend WithEvents btnEmploymentAddress1 As System.Windows.Forms.Button
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents lstEmploy1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Accountant As crm.ContactView
    Friend WithEvents optInProbation1 As crm.OptionYesNo
    Friend WithEvents dteContractEnd1 As crm.DateLookup
    Friend WithEvents dteStarted1 As crm.DateLookup
    Friend WithEvents lblAccountant As System.Windows.Forms.Label
    Friend WithEvents txtOcc1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnMoreOccupations As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPreEmp2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblProbationDetails As System.Windows.Forms.Label
    Friend WithEvents lblContractEnd As System.Windows.Forms.Label
    Friend WithEvents lblEmploymentBasis As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelPrevEmp1 As System.Windows.Forms.Panel
    Friend WithEvents btnPreviousEmployment1 As System.Windows.Forms.Button
    Friend WithEvents dtePrevEmpLeft1 As crm.DateLookup
    Friend WithEvents dtePrevEmpStart1 As crm.DateLookup
    Friend WithEvents txtPreEmp1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevOcc1 As System.Windows.Forms.TextBox
    Friend WithEvents cboEmpBasis1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PanelMort As System.Windows.Forms.Panel
    Friend WithEvents PanelPrevEmp2 As System.Windows.Forms.Panel
    Friend WithEvents dtePrevEmpStart2 As crm.DateLookup
    Friend WithEvents txtPrevOcc2 As System.Windows.Forms.TextBox
    Friend WithEvents txtProb1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtEmploy1 As System.Windows.Forms.TextBox
    Friend WithEvents mandatoryExtenderEmployment As crm.MandatoryExtender
    Friend WithEvents txtRetire2 As crm.NumberBox
    Friend WithEvents txtRetire1 As crm.NumberBox
End Class
End Namespace
