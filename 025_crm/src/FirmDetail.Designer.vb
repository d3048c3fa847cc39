Partial Class FirmDetail
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private WithEvents txtBranch As System.Windows.Forms.TextBox
    Private WithEvents CancelBtn As System.Windows.Forms.Button
    Private WithEvents OKButton As System.Windows.Forms.Button
    Private WithEvents lblBranch As System.Windows.Forms.Label
    Private WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents txtReference As System.Windows.Forms.TextBox
    Private WithEvents lblReference As System.Windows.Forms.Label
    Private WithEvents lblLastAudit As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents txtContactName As System.Windows.Forms.TextBox
    Private WithEvents lblContactName As System.Windows.Forms.Label
    Private WithEvents txtTel As System.Windows.Forms.TextBox
    Private WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabMain As System.Windows.Forms.TabPage
    Friend WithEvents TabAudits As System.Windows.Forms.TabPage
    Friend WithEvents lblAdvisors As System.Windows.Forms.Label
    Private WithEvents lblFSA As System.Windows.Forms.Label
    Private WithEvents txtFSA As System.Windows.Forms.TextBox
    Friend WithEvents MandatoryExtender1 As MandatoryExtender
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents TextGrossSplit As NumberBox
    Friend WithEvents AdvisorAudits As crm.AuditsList
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtBranch = New System.Windows.Forms.TextBox
        Me.CancelBtn = New System.Windows.Forms.Button
        Me.OKButton = New System.Windows.Forms.Button
        Me.lblBranch = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtReference = New System.Windows.Forms.TextBox
        Me.lblReference = New System.Windows.Forms.Label
        Me.lblLastAudit = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtContactName = New System.Windows.Forms.TextBox
        Me.lblContactName = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.lblTel = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabMain = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextGrossSplit = New crm.NumberBox
        Me.lblFSA = New System.Windows.Forms.Label
        Me.txtFSA = New System.Windows.Forms.TextBox
        Me.lblAdvisors = New System.Windows.Forms.Label
        Me.TabAudits = New System.Windows.Forms.TabPage
        Me.AdvisorAudits = New crm.AuditsList
        Me.MandatoryExtender1 = New crm.MandatoryExtender(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabMain.SuspendLayout()
        Me.TabAudits.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtBranch
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtBranch, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.txtBranch, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion), CType(140, crmDBA.SystemInfo.UserSettings.eCDversion), CType(220, crmDBA.SystemInfo.UserSettings.eCDversion), CType(330, crmDBA.SystemInfo.UserSettings.eCDversion), CType(340, crmDBA.SystemInfo.UserSettings.eCDversion), CType(375, crmDBA.SystemInfo.UserSettings.eCDversion), CType(380, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender1.SetContainer(Me.txtBranch, Me.TabMain)
        Me.txtBranch.Location = New System.Drawing.Point(144, 48)
        Me.MandatoryExtender1.SetMandatory(Me.txtBranch, True)
        Me.txtBranch.MaxLength = 100
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(176, 20)
        Me.txtBranch.TabIndex = 1
        '
        'CancelBtn
        '
        Me.CancelBtn.CausesValidation = False
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CancelBtn.Location = New System.Drawing.Point(664, 384)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(96, 24)
        Me.CancelBtn.TabIndex = 1
        Me.CancelBtn.Text = "Cancel"
        '
        'OKButton
        '
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKButton.Enabled = False
        Me.OKButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OKButton.Location = New System.Drawing.Point(558, 384)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(96, 24)
        Me.OKButton.TabIndex = 2
        Me.OKButton.Text = "OK"
        '
        'lblBranch
        '
        Me.lblBranch.Location = New System.Drawing.Point(16, 51)
        Me.lblBranch.Name = "lblBranch"
        Me.lblBranch.Size = New System.Drawing.Size(104, 16)
        Me.lblBranch.TabIndex = 2
        Me.lblBranch.Text = "Branch Ref"
        '
        'txtCompanyName
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtCompanyName, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.txtCompanyName, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion), CType(140, crmDBA.SystemInfo.UserSettings.eCDversion), CType(220, crmDBA.SystemInfo.UserSettings.eCDversion), CType(330, crmDBA.SystemInfo.UserSettings.eCDversion), CType(340, crmDBA.SystemInfo.UserSettings.eCDversion), CType(370, crmDBA.SystemInfo.UserSettings.eCDversion), CType(375, crmDBA.SystemInfo.UserSettings.eCDversion), CType(380, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender1.SetContainer(Me.txtCompanyName, Me.TabMain)
        Me.txtCompanyName.Location = New System.Drawing.Point(144, 16)
        Me.MandatoryExtender1.SetMandatory(Me.txtCompanyName, True)
        Me.txtCompanyName.MaxLength = 100
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(176, 20)
        Me.txtCompanyName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Company Name"
        '
        'txtReference
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtReference, crm.MandatoryExtender.AlertStyle.IconRight)
        Me.MandatoryExtender1.SetClients(Me.txtReference, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(370, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender1.SetContainer(Me.txtReference, Me.TabMain)
        Me.txtReference.Location = New System.Drawing.Point(144, 80)
        Me.MandatoryExtender1.SetMandatory(Me.txtReference, True)
        Me.txtReference.MaxLength = 50
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(176, 20)
        Me.txtReference.TabIndex = 2
        '
        'lblReference
        '
        Me.lblReference.AutoSize = True
        Me.lblReference.Location = New System.Drawing.Point(16, 83)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(100, 13)
        Me.lblReference.TabIndex = 4
        Me.lblReference.Text = "Network Reference"
        '
        'lblLastAudit
        '
        Me.lblLastAudit.Location = New System.Drawing.Point(144, 146)
        Me.lblLastAudit.Name = "lblLastAudit"
        Me.lblLastAudit.Size = New System.Drawing.Size(144, 16)
        Me.lblLastAudit.TabIndex = 7
        Me.lblLastAudit.Text = "None recorded"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Last Audit"
        '
        'txtContactName
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtContactName, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtContactName, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender1.SetContainer(Me.txtContactName, Nothing)
        Me.txtContactName.Location = New System.Drawing.Point(144, 178)
        Me.txtContactName.MaxLength = 50
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(176, 20)
        Me.txtContactName.TabIndex = 4
        '
        'lblContactName
        '
        Me.lblContactName.Location = New System.Drawing.Point(16, 178)
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.Size = New System.Drawing.Size(104, 16)
        Me.lblContactName.TabIndex = 8
        Me.lblContactName.Text = "Contact Name"
        '
        'txtTel
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtTel, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtTel, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender1.SetContainer(Me.txtTel, Nothing)
        Me.txtTel.Location = New System.Drawing.Point(144, 210)
        Me.txtTel.MaxLength = 50
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(176, 20)
        Me.txtTel.TabIndex = 5
        '
        'lblTel
        '
        Me.lblTel.Location = New System.Drawing.Point(16, 210)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(104, 16)
        Me.lblTel.TabIndex = 10
        Me.lblTel.Text = "Tel"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabMain)
        Me.TabControl1.Controls.Add(Me.TabAudits)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(752, 368)
        Me.TabControl1.TabIndex = 0
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.Label1)
        Me.TabMain.Controls.Add(Me.TextGrossSplit)
        Me.TabMain.Controls.Add(Me.lblFSA)
        Me.TabMain.Controls.Add(Me.txtFSA)
        Me.TabMain.Controls.Add(Me.lblAdvisors)
        Me.TabMain.Controls.Add(Me.lblTel)
        Me.TabMain.Controls.Add(Me.txtCompanyName)
        Me.TabMain.Controls.Add(Me.Label2)
        Me.TabMain.Controls.Add(Me.txtTel)
        Me.TabMain.Controls.Add(Me.lblReference)
        Me.TabMain.Controls.Add(Me.txtReference)
        Me.TabMain.Controls.Add(Me.lblBranch)
        Me.TabMain.Controls.Add(Me.lblContactName)
        Me.TabMain.Controls.Add(Me.txtContactName)
        Me.TabMain.Controls.Add(Me.lblLastAudit)
        Me.TabMain.Controls.Add(Me.txtBranch)
        Me.TabMain.Controls.Add(Me.Label4)
        Me.TabMain.Location = New System.Drawing.Point(4, 22)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.Size = New System.Drawing.Size(744, 342)
        Me.TabMain.TabIndex = 0
        Me.TabMain.Text = "Main Details"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 236)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(188, 16)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Default Split of Gross Commission"
        '
        'TextGrossSplit
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.TextGrossSplit, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.TextGrossSplit, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender1.SetContainer(Me.TextGrossSplit, Nothing)
        Me.TextGrossSplit.DecimalPlaces = 2
        Me.TextGrossSplit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextGrossSplit.Location = New System.Drawing.Point(224, 236)
        Me.TextGrossSplit.MaxLength = 5
        Me.TextGrossSplit.Name = "TextGrossSplit"
        Me.TextGrossSplit.Readonly = False
        Me.TextGrossSplit.Size = New System.Drawing.Size(96, 20)
        Me.TextGrossSplit.TabIndex = 14
        Me.TextGrossSplit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextGrossSplit.Value = Nothing
        '
        'lblFSA
        '
        Me.lblFSA.Location = New System.Drawing.Point(16, 115)
        Me.lblFSA.Name = "lblFSA"
        Me.lblFSA.Size = New System.Drawing.Size(104, 16)
        Me.lblFSA.TabIndex = 13
        Me.lblFSA.Text = "FSA Number"
        '
        'txtFSA
        '
        Me.MandatoryExtender1.SetAlertStyle(Me.txtFSA, crm.MandatoryExtender.AlertStyle.BackColour)
        Me.MandatoryExtender1.SetClients(Me.txtFSA, New crmDBA.SystemInfo.UserSettings.eCDversion() {CType(100, crmDBA.SystemInfo.UserSettings.eCDversion)})
        Me.MandatoryExtender1.SetContainer(Me.txtFSA, Nothing)
        Me.txtFSA.Location = New System.Drawing.Point(144, 112)
        Me.txtFSA.MaxLength = 50
        Me.txtFSA.Name = "txtFSA"
        Me.txtFSA.Size = New System.Drawing.Size(176, 20)
        Me.txtFSA.TabIndex = 3
        '
        'lblAdvisors
        '
        Me.lblAdvisors.Location = New System.Drawing.Point(16, 285)
        Me.lblAdvisors.Name = "lblAdvisors"
        Me.lblAdvisors.Size = New System.Drawing.Size(232, 16)
        Me.lblAdvisors.TabIndex = 12
        '
        'TabAudits
        '
        Me.TabAudits.Controls.Add(Me.AdvisorAudits)
        Me.TabAudits.Location = New System.Drawing.Point(4, 22)
        Me.TabAudits.Name = "TabAudits"
        Me.TabAudits.Size = New System.Drawing.Size(744, 342)
        Me.TabAudits.TabIndex = 1
        Me.TabAudits.Text = "Audits"
        '
        'AdvisorAudits
        '
        Me.AdvisorAudits.Location = New System.Drawing.Point(0, 8)
        Me.AdvisorAudits.Name = "AdvisorAudits"
        Me.AdvisorAudits.Size = New System.Drawing.Size(736, 328)
        Me.AdvisorAudits.TabIndex = 0
        '
        'MandatoryExtender1
        '
        '
        'FirmDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(770, 416)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.OKButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FirmDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AR Firm Detail"
        Me.TabControl1.ResumeLayout(False)
        Me.TabMain.ResumeLayout(False)
        Me.TabMain.PerformLayout()
        Me.TabAudits.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
