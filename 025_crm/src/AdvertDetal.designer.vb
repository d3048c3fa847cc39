<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdvertDetal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Description As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ExpiryDate As crm.DateLookup
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComplianceCheckedBy As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckDate As crm.DateLookup
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Compliance As System.Windows.Forms.Panel
    Friend WithEvents cmdView As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dteActionRequestDate As crm.DateLookup
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboRequestedBy As System.Windows.Forms.ComboBox
    Friend WithEvents dteActionComplete As crm.DateLookup
    Friend WithEvents CheckBoxUseAsMailShotTemplate As System.Windows.Forms.CheckBox
    Friend WithEvents txtActionReq As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Description = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ExpiryDate = New crm.DateLookup
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComplianceCheckedBy = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CheckDate = New crm.DateLookup
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Compliance = New System.Windows.Forms.Panel
        Me.cboRequestedBy = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dteActionComplete = New crm.DateLookup
        Me.Label8 = New System.Windows.Forms.Label
        Me.dteActionRequestDate = New crm.DateLookup
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtActionReq = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdView = New System.Windows.Forms.Button
        Me.CheckBoxUseAsMailShotTemplate = New System.Windows.Forms.CheckBox
        Me.Compliance.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Description"
        '
        'Description
        '
        Me.Description.Location = New System.Drawing.Point(104, 0)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(328, 20)
        Me.Description.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 248)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Expiry Date"
        '
        'ExpiryDate
        '
        Me.ExpiryDate.BackColor = System.Drawing.Color.Transparent
        Me.ExpiryDate.DateString = ""
        Me.ExpiryDate.DisplayTime = False
        Me.ExpiryDate.DontAllowFutureDates = False
        Me.ExpiryDate.FutureDate = False
        Me.ExpiryDate.Location = New System.Drawing.Point(160, 248)
        Me.ExpiryDate.Name = "ExpiryDate"
        Me.ExpiryDate.NotMoreThan12MonthsAgo = False
        Me.ExpiryDate.Size = New System.Drawing.Size(192, 24)
        Me.ExpiryDate.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Compliance Checked By"
        '
        'ComplianceCheckedBy
        '
        Me.ComplianceCheckedBy.Location = New System.Drawing.Point(160, 200)
        Me.ComplianceCheckedBy.Name = "ComplianceCheckedBy"
        Me.ComplianceCheckedBy.Size = New System.Drawing.Size(240, 20)
        Me.ComplianceCheckedBy.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Compliance Checked Date"
        '
        'CheckDate
        '
        Me.CheckDate.BackColor = System.Drawing.Color.Transparent
        Me.CheckDate.DateString = ""
        Me.CheckDate.DisplayTime = False
        Me.CheckDate.DontAllowFutureDates = False
        Me.CheckDate.FutureDate = False
        Me.CheckDate.Location = New System.Drawing.Point(160, 224)
        Me.CheckDate.Name = "CheckDate"
        Me.CheckDate.NotMoreThan12MonthsAgo = False
        Me.CheckDate.Size = New System.Drawing.Size(192, 24)
        Me.CheckDate.TabIndex = 8
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdClose.Location = New System.Drawing.Point(536, 256)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(88, 24)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        '
        'Compliance
        '
        Me.Compliance.Controls.Add(Me.CheckBoxUseAsMailShotTemplate)
        Me.Compliance.Controls.Add(Me.cboRequestedBy)
        Me.Compliance.Controls.Add(Me.GroupBox2)
        Me.Compliance.Controls.Add(Me.Label6)
        Me.Compliance.Controls.Add(Me.ExpiryDate)
        Me.Compliance.Controls.Add(Me.CheckDate)
        Me.Compliance.Controls.Add(Me.ComplianceCheckedBy)
        Me.Compliance.Controls.Add(Me.Label3)
        Me.Compliance.Controls.Add(Me.Label4)
        Me.Compliance.Controls.Add(Me.Label1)
        Me.Compliance.Controls.Add(Me.Description)
        Me.Compliance.Controls.Add(Me.Label2)
        Me.Compliance.Enabled = False
        Me.Compliance.Location = New System.Drawing.Point(8, 8)
        Me.Compliance.Name = "Compliance"
        Me.Compliance.Size = New System.Drawing.Size(496, 272)
        Me.Compliance.TabIndex = 1
        '
        'cboRequestedBy
        '
        Me.cboRequestedBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRequestedBy.Items.AddRange(New Object() {""})
        Me.cboRequestedBy.Location = New System.Drawing.Point(104, 24)
        Me.cboRequestedBy.Name = "cboRequestedBy"
        Me.cboRequestedBy.Size = New System.Drawing.Size(168, 21)
        Me.cboRequestedBy.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dteActionComplete)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.dteActionRequestDate)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtActionReq)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 56)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(448, 136)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Action required to amend the promotion before it can be approved"
        '
        'dteActionComplete
        '
        Me.dteActionComplete.BackColor = System.Drawing.Color.Transparent
        Me.dteActionComplete.DateString = ""
        Me.dteActionComplete.DisplayTime = False
        Me.dteActionComplete.DontAllowFutureDates = False
        Me.dteActionComplete.FutureDate = False
        Me.dteActionComplete.Location = New System.Drawing.Point(120, 104)
        Me.dteActionComplete.Name = "dteActionComplete"
        Me.dteActionComplete.NotMoreThan12MonthsAgo = False
        Me.dteActionComplete.Size = New System.Drawing.Size(192, 24)
        Me.dteActionComplete.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(24, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Action Completed"
        '
        'dteActionRequestDate
        '
        Me.dteActionRequestDate.BackColor = System.Drawing.Color.Transparent
        Me.dteActionRequestDate.DateString = ""
        Me.dteActionRequestDate.DisplayTime = False
        Me.dteActionRequestDate.DontAllowFutureDates = False
        Me.dteActionRequestDate.FutureDate = False
        Me.dteActionRequestDate.Location = New System.Drawing.Point(120, 80)
        Me.dteActionRequestDate.Name = "dteActionRequestDate"
        Me.dteActionRequestDate.NotMoreThan12MonthsAgo = False
        Me.dteActionRequestDate.Size = New System.Drawing.Size(184, 24)
        Me.dteActionRequestDate.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(24, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 16)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Action Requested"
        '
        'txtActionReq
        '
        Me.txtActionReq.Location = New System.Drawing.Point(120, 24)
        Me.txtActionReq.Multiline = True
        Me.txtActionReq.Name = "txtActionReq"
        Me.txtActionReq.Size = New System.Drawing.Size(320, 48)
        Me.txtActionReq.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Action Required"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 16)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Requested By"
        '
        'cmdView
        '
        Me.cmdView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdView.Location = New System.Drawing.Point(480, 8)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(144, 24)
        Me.cmdView.TabIndex = 0
        Me.cmdView.Text = "View/Edit Document"
        '
        'CheckBoxUseAsMailShotTemplate
        '
        Me.CheckBoxUseAsMailShotTemplate.AutoSize = True
        Me.CheckBoxUseAsMailShotTemplate.Location = New System.Drawing.Point(287, 26)
        Me.CheckBoxUseAsMailShotTemplate.Name = "CheckBoxUseAsMailShotTemplate"
        Me.CheckBoxUseAsMailShotTemplate.Size = New System.Drawing.Size(153, 17)
        Me.CheckBoxUseAsMailShotTemplate.TabIndex = 11
        Me.CheckBoxUseAsMailShotTemplate.Text = "Use as Mail Shot Template"
        Me.CheckBoxUseAsMailShotTemplate.UseVisualStyleBackColor = True
        '
        'AdvertDetal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(634, 290)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.Compliance)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdvertDetal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Promotion Detail"
        Me.Compliance.ResumeLayout(False)
        Me.Compliance.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
