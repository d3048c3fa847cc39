<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LeadCost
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.ReasonForLeadCostRefund = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.OtherReasonForLeadCostRefund = New System.Windows.Forms.TextBox
        Me.LeadCostRefundRecieved = New System.Windows.Forms.Label
        Me.LeadCostRecieved = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.LeadCostRefund = New System.Windows.Forms.TextBox
        Me.DateLeadCostRecieved = New crm.DateLookup
        Me.DateLeadCostRefundRequested = New crm.DateLookup
        Me.CostofLead = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.ReasonForLeadCostRefund)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.OtherReasonForLeadCostRefund)
        Me.GroupBox3.Controls.Add(Me.LeadCostRefundRecieved)
        Me.GroupBox3.Controls.Add(Me.LeadCostRecieved)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.LeadCostRefund)
        Me.GroupBox3.Controls.Add(Me.DateLeadCostRecieved)
        Me.GroupBox3.Controls.Add(Me.DateLeadCostRefundRequested)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 26)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(408, 199)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Refund of Lead Cost"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 158)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(33, 13)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "Other"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 27)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(135, 13)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "Lead Cost refund amount £"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 131)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(92, 13)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Reason for refund"
        '
        'ReasonForLeadCostRefund
        '
        Me.ReasonForLeadCostRefund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ReasonForLeadCostRefund.FormattingEnabled = True
        Me.ReasonForLeadCostRefund.Items.AddRange(New Object() {"Invalid/Incomplete Contact Details", "Duplicate Lead", "Misclassified Lead", "Overseas Property/Lead", "Unacceptable Telephone Lead", "Hoax Lead", "Lead is a Minor", "Partial Refund Requested"})
        Me.ReasonForLeadCostRefund.Location = New System.Drawing.Point(155, 131)
        Me.ReasonForLeadCostRefund.Name = "ReasonForLeadCostRefund"
        Me.ReasonForLeadCostRefund.Size = New System.Drawing.Size(188, 21)
        Me.ReasonForLeadCostRefund.TabIndex = 4
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 105)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(107, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Date refund recieved"
        '
        'OtherReasonForLeadCostRefund
        '
        Me.OtherReasonForLeadCostRefund.Location = New System.Drawing.Point(155, 158)
        Me.OtherReasonForLeadCostRefund.MaxLength = 100
        Me.OtherReasonForLeadCostRefund.Name = "OtherReasonForLeadCostRefund"
        Me.OtherReasonForLeadCostRefund.Size = New System.Drawing.Size(188, 20)
        Me.OtherReasonForLeadCostRefund.TabIndex = 5
        '
        'LeadCostRefundRecieved
        '
        Me.LeadCostRefundRecieved.AutoSize = True
        Me.LeadCostRefundRecieved.Location = New System.Drawing.Point(8, 79)
        Me.LeadCostRefundRecieved.Name = "LeadCostRefundRecieved"
        Me.LeadCostRefundRecieved.Size = New System.Drawing.Size(141, 13)
        Me.LeadCostRefundRecieved.TabIndex = 4
        Me.LeadCostRefundRecieved.Text = "Amount of refund recieved £"
        '
        'LeadCostRecieved
        '
        Me.LeadCostRecieved.Location = New System.Drawing.Point(155, 79)
        Me.LeadCostRecieved.MaxLength = 6
        Me.LeadCostRecieved.Name = "LeadCostRecieved"
        Me.LeadCostRecieved.Size = New System.Drawing.Size(70, 20)
        Me.LeadCostRecieved.TabIndex = 2
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 53)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(135, 13)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Date refund was requested"
        '
        'LeadCostRefund
        '
        Me.LeadCostRefund.Location = New System.Drawing.Point(155, 27)
        Me.LeadCostRefund.MaxLength = 6
        Me.LeadCostRefund.Name = "LeadCostRefund"
        Me.LeadCostRefund.Size = New System.Drawing.Size(70, 20)
        Me.LeadCostRefund.TabIndex = 0
        '
        'DateLeadCostRecieved
        '
        Me.DateLeadCostRecieved.BackColor = System.Drawing.Color.Transparent
        Me.DateLeadCostRecieved.DateString = ""
        Me.DateLeadCostRecieved.DisplayTime = False
        Me.DateLeadCostRecieved.DontAllowFutureDates = False
        Me.DateLeadCostRecieved.FutureDate = False
        Me.DateLeadCostRecieved.Location = New System.Drawing.Point(155, 105)
        Me.DateLeadCostRecieved.Name = "DateLeadCostRecieved"
        Me.DateLeadCostRecieved.NotMoreThan12MonthsAgo = False
        Me.DateLeadCostRecieved.Size = New System.Drawing.Size(200, 20)
        Me.DateLeadCostRecieved.TabIndex = 3
        '
        'DateLeadCostRefundRequested
        '
        Me.DateLeadCostRefundRequested.BackColor = System.Drawing.Color.Transparent
        Me.DateLeadCostRefundRequested.DateString = ""
        Me.DateLeadCostRefundRequested.DisplayTime = False
        Me.DateLeadCostRefundRequested.DontAllowFutureDates = False
        Me.DateLeadCostRefundRequested.FutureDate = False
        Me.DateLeadCostRefundRequested.Location = New System.Drawing.Point(155, 53)
        Me.DateLeadCostRefundRequested.Name = "DateLeadCostRefundRequested"
        Me.DateLeadCostRefundRequested.NotMoreThan12MonthsAgo = False
        Me.DateLeadCostRefundRequested.Size = New System.Drawing.Size(200, 20)
        Me.DateLeadCostRefundRequested.TabIndex = 1
        '
        'CostofLead
        '
        Me.CostofLead.Location = New System.Drawing.Point(161, 0)
        Me.CostofLead.MaxLength = 6
        Me.CostofLead.Name = "CostofLead"
        Me.CostofLead.Size = New System.Drawing.Size(70, 20)
        Me.CostofLead.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Cost of Lead £"
        '
        'LeadCost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.CostofLead)
        Me.Controls.Add(Me.Label8)
        Me.Name = "LeadCost"
        Me.Size = New System.Drawing.Size(419, 230)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ReasonForLeadCostRefund As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents OtherReasonForLeadCostRefund As System.Windows.Forms.TextBox
    Friend WithEvents LeadCostRefundRecieved As System.Windows.Forms.Label
    Friend WithEvents LeadCostRecieved As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LeadCostRefund As System.Windows.Forms.TextBox
    Friend WithEvents DateLeadCostRecieved As crm.DateLookup
    Friend WithEvents DateLeadCostRefundRequested As crm.DateLookup
    Friend WithEvents CostofLead As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
